' Stand-in for Telerik.Web.UI's list box (no registry serves the real library). It renders a
' <select> whose options post back the indexes of the selected items, and keeps its items and
' their selection in view state between requests.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Enum ListBoxSelectionMode
        [Single]
        Multiple
    End Enum

    ''' <summary>
    ''' There is no Descending member here, unlike Telerik's RadListBoxSort, so only an ascending
    ''' sort can be asked for.
    ''' </summary>
    Public Enum RadListBoxSort
        None
        Ascending
    End Enum

    Public Class RadListBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public ReadOnly Property Items As New RadListBoxItemCollection
        Public Property SelectionMode As ListBoxSelectionMode
        Public Property Sort As RadListBoxSort
        ''' <summary>The name of a client function, called as f(listBox, event) when the selection changes.</summary>
        Public Property OnClientSelectedIndexChanged As String
        Public Property AutoPostBack As Boolean
        Public Property Skin As String

        Public ReadOnly Property SelectedItems As List(Of RadListBoxItem)
            Get
                Return Items.Where(Function(item) item.Selected).ToList()
            End Get
        End Property

        Public ReadOnly Property SelectedItem As RadListBoxItem
            Get
                Return Items.FirstOrDefault(Function(item) item.Selected)
            End Get
        End Property

        ''' <summary>Orders the items by Text, as Sort says.</summary>
        Public Sub SortItems()
            If Sort = RadListBoxSort.Ascending Then Items.SortByText()
        End Sub

        ''' <summary>
        ''' Renders a native select element, whereas Telerik's RadListBox renders its own div-based
        ''' markup styled by Skin, which this stub ignores.
        ''' </summary>
        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Select
            End Get
        End Property

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            ' So that a postback with nothing selected clears the selection too.
            Page.RegisterRequiresPostBack(Me)
        End Sub

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Size, "10")
            If SelectionMode = ListBoxSelectionMode.Multiple Then writer.AddAttribute(HtmlTextWriterAttribute.Multiple, "multiple")
            Dim onChange As String = ""
            If Not String.IsNullOrEmpty(OnClientSelectedIndexChanged) Then onChange = OnClientSelectedIndexChanged & "(this, event);"
            If AutoPostBack Then onChange &= Page.ClientScript.GetPostBackEventReference(Me, "")
            If onChange <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Onchange, onChange)
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            For Each item As RadListBoxItem In Items
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Index.ToString())
                writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                If Not item.Enabled Then writer.AddAttribute(HtmlTextWriterAttribute.Disabled, "disabled")
                If Not item.ForeColor.IsEmpty Then writer.AddStyleAttribute(HtmlTextWriterStyle.Color, ColorTranslator.ToHtml(item.ForeColor))
                If Not item.BackColor.IsEmpty Then writer.AddStyleAttribute(HtmlTextWriterStyle.BackgroundColor, ColorTranslator.ToHtml(item.BackColor))
                If Not String.IsNullOrEmpty(item.ImageUrl) Then
                    writer.AddStyleAttribute(HtmlTextWriterStyle.BackgroundImage, ResolveUrl(item.ImageUrl))
                    writer.AddStyleAttribute("background-repeat", "no-repeat")
                    writer.AddStyleAttribute(HtmlTextWriterStyle.PaddingLeft, "20px")
                End If
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As System.Collections.Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As String() = If(postCollection.GetValues(postDataKey), New String() {})
            For Each item As RadListBoxItem In Items
                ' A disabled item can't be selected.
                item.Selected = item.Enabled AndAlso posted.Contains(item.Index.ToString())
            Next
            Return False
        End Function

        ''' <summary>
        ''' Empty here, so a change of selection raises no server event; Telerik's RadListBox raises
        ''' SelectedIndexChanged.
        ''' </summary>
        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim saved As New List(Of Object)
            For Each item As RadListBoxItem In Items
                Dim attributes As New List(Of String)
                For Each key As String In item.Attributes.Keys
                    attributes.Add(key)
                    attributes.Add(item.Attributes(key))
                Next
                saved.Add(New Object() {item.Text, item.Value, item.ToolTip, item.ImageUrl, item.Enabled, item.Selected,
                    ColorTranslator.ToHtml(item.BackColor), ColorTranslator.ToHtml(item.ForeColor), attributes.ToArray()})
            Next
            Return New Pair(MyBase.SaveViewState(), saved.ToArray())
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim state As Pair = CType(savedState, Pair)
            MyBase.LoadViewState(state.First)
            Items.Clear()
            For Each values As Object() In CType(state.Second, Object())
                Dim item As New RadListBoxItem With {.Text = values(0), .Value = values(1), .ToolTip = values(2), .ImageUrl = values(3),
                    .Enabled = values(4), .Selected = values(5), .BackColor = ColorTranslator.FromHtml(values(6)), .ForeColor = ColorTranslator.FromHtml(values(7))}
                Dim attributes As String() = values(8)
                For i As Integer = 0 To attributes.Length - 1 Step 2
                    item.Attributes.Add(attributes(i), attributes(i + 1))
                Next
                Items.Add(item)
            Next
        End Sub
    End Class

    Public Class RadListBoxItemCollection
        Inherits Collection(Of RadListBoxItem)

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RadListBoxItem)
            item.Owner = Me
            MyBase.InsertItem(index, item)
        End Sub

        Friend Sub SortByText()
            CType(Items, List(Of RadListBoxItem)).Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCulture))
        End Sub
    End Class

    Public Class RadListBoxItem
        Friend Owner As RadListBoxItemCollection

        Public Property Text As String
        Public Property Value As String
        Public Property ToolTip As String
        Public Property ImageUrl As String
        Public Property Enabled As Boolean = True
        Public Property Selected As Boolean
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public ReadOnly Property Attributes As New AttributeCollection(New StateBag())

        Public ReadOnly Property Index As Integer
            Get
                Return Owner.IndexOf(Me)
            End Get
        End Property
    End Class

End Namespace
