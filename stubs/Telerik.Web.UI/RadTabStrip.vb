' Stand-in for Telerik.Web.UI's tab strip and multi-page (no registry serves the real library).
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Enum TabStripOrientation
        HorizontalTop
    End Enum

    Public Class RadTabStrip
        Inherits Panel

        Public ReadOnly Property Tabs As New RadTabCollection
        Public Property Orientation As TabStripOrientation
        Public Property SelectedIndex As Integer
        ''' <summary>
        ''' MultiPageID is only kept here, and the tabs render as plain spans that switch nothing;
        ''' Telerik's RadTabStrip selects the matching view of the RadMultiPage it names.
        ''' </summary>
        Public Property MultiPageID As String
        Public Property Skin As String
        Public Property CausesValidation As Boolean

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            For Each tab As RadTab In Tabs
                writer.AddAttribute(HtmlTextWriterAttribute.Class, If(Tabs.IndexOf(tab) = SelectedIndex, "rtsSelected", "rtsTab"))
                writer.RenderBeginTag(HtmlTextWriterTag.Span)
                writer.WriteEncodedText(tab.Text)
                writer.RenderEndTag()
            Next
        End Sub
    End Class

    Public Class RadTabCollection
        Inherits List(Of RadTab)
    End Class

    Public Class RadTab
        Inherits Control

        Public Property Text As String
    End Class

    ''' <summary>Renders only the page view at SelectedIndex.</summary>
    Public Class RadMultiPage
        Inherits Panel

        Public Property SelectedIndex As Integer

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim index As Integer = 0
            For Each child As Control In Controls
                If TypeOf child Is RadPageView Then
                    If index = SelectedIndex Then child.RenderControl(writer)
                    index = index + 1
                Else
                    child.RenderControl(writer)
                End If
            Next
        End Sub
    End Class

    Public Class RadPageView
        Inherits Panel
    End Class

End Namespace
