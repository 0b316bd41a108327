' Stand-in for Telerik.Web.UI's text box and button (no registry serves the real library), built
' on System.Web's own TextBox and Button.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class RadTextBox
        Inherits TextBox

        ''' <summary>Shown in the box while it is empty.</summary>
        Public Property EmptyMessage As String

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute("placeholder", EmptyMessage)
        End Sub
    End Class

    Public Class RadButton
        Inherits Button

        Public Property AutoPostBack As Boolean
        Public ReadOnly Property Icon As New RadButtonIcon

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, Icon.PrimaryIconCssClass)
            MyBase.AddAttributesToRender(writer)
        End Sub
    End Class

    Public Class RadButtonIcon
        Public Property PrimaryIconCssClass As String
    End Class

End Namespace
