Option Strict On
Option Explicit On


Namespace ASP
    Public Class admin_passwords_bulkmove_aspx
        Inherits Global.admin_passwords_bulkmove
        Implements Global.System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/passwords/bulkmove.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies() As String = New String(1) {}
                dependencies(0) = "~/admin/passwords/bulkmove.aspx"
                dependencies(1) = "~/admin/passwords/bulkmove.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As Global.System.Web.UI.HtmlControls.HtmlLink
            Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
            ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.System.Web.UI.HtmlControls.HtmlTitle
            Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTitle = New Global.System.Web.UI.HtmlControls.HtmlTitle()
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Global.System.Web.UI.WebControls.Literal
            Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
            Me.litHead = ctrl
            ctrl.ID = "litHead"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock2() As Global.Telerik.Web.UI.RadCodeBlock
            Dim ctrl As Global.Telerik.Web.UI.RadCodeBlock = New Global.Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock2 = ctrl
            ctrl.ID = "RadCodeBlock2"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1687, True))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As Global.System.Web.UI.HtmlControls.HtmlHead
            Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlHead = New Global.System.Web.UI.HtmlControls.HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1687, 460, True))
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8136.min.js""></script>" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControllitHead())
            parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock2())
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Global.Telerik.Web.UI.RadScriptManager
            Dim ctrl As Global.Telerik.Web.UI.RadScriptManager = New Global.Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ctrl.AsyncPostBackTimeout = 3600
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SaveButton"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control7())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.Telerik.Web.UI.AjaxSetting
            Dim ctrl As Global.Telerik.Web.UI.AjaxSetting = New Global.Telerik.Web.UI.AjaxSetting()
            ctrl.AjaxControlID = "SaveButton"
            Me.__BuildControl__control6(ctrl.UpdatedControls)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "ShowPasswordsButton"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SourcePasswords"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SourcePasswordsCount"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "DestinationPasswordList"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control10())
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControl__control13())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Global.Telerik.Web.UI.AjaxSetting
            Dim ctrl As Global.Telerik.Web.UI.AjaxSetting = New Global.Telerik.Web.UI.AjaxSetting()
            ctrl.AjaxControlID = "ShowPasswordsButton"
            Me.__BuildControl__control9(ctrl.UpdatedControls)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SourcePasswordLists"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SourcePasswords"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SourcePasswordsCount"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "DestinationPasswordList"
            ctrl.UpdatePanelRenderMode = Global.System.Web.UI.UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control16())
            __ctrl.Add(Me.__BuildControl__control17())
            __ctrl.Add(Me.__BuildControl__control18())
            __ctrl.Add(Me.__BuildControl__control19())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Global.Telerik.Web.UI.AjaxSetting
            Dim ctrl As Global.Telerik.Web.UI.AjaxSetting = New Global.Telerik.Web.UI.AjaxSetting()
            ctrl.AjaxControlID = "SourcePasswordLists"
            Me.__BuildControl__control15(ctrl.UpdatedControls)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "RadAjaxPanel2"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "SourcePasswords"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control22())
            __ctrl.Add(Me.__BuildControl__control23())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Global.Telerik.Web.UI.AjaxSetting
            Dim ctrl As Global.Telerik.Web.UI.AjaxSetting = New Global.Telerik.Web.UI.AjaxSetting()
            ctrl.AjaxControlID = "CopyMoveRadioList"
            Me.__BuildControl__control21(ctrl.UpdatedControls)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Global.Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Global.Telerik.Web.UI.AjaxUpdatedControl = New Global.Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "MainPanel"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As Global.Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control26())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Global.Telerik.Web.UI.AjaxSetting
            Dim ctrl As Global.Telerik.Web.UI.AjaxSetting = New Global.Telerik.Web.UI.AjaxSetting()
            ctrl.AjaxControlID = "SortTreePathButton"
            Me.__BuildControl__control25(ctrl.UpdatedControls)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.AjaxSettingsCollection)
            __ctrl.Add(Me.__BuildControl__control5())
            __ctrl.Add(Me.__BuildControl__control8())
            __ctrl.Add(Me.__BuildControl__control14())
            __ctrl.Add(Me.__BuildControl__control20())
            __ctrl.Add(Me.__BuildControl__control24())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManager
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxManager = New Global.Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxManager1"
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control4(ctrl.AjaxSettings)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.Image2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image2"
            ctrl.ImageUrl = "~/images/black-password-lists-16.png"
            ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.Baseline
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Global.Telerik.Web.UI.RadTab
            Dim ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Bulk Copy/Move Passwords"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
            __ctrl.Add(Me.__BuildControl__control28())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStrip1() As Global.Telerik.Web.UI.RadTabStrip
            Dim ctrl As Global.Telerik.Web.UI.RadTabStrip = New Global.Telerik.Web.UI.RadTabStrip()
            Me.RadTabStrip1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadTabStrip1"
            ctrl.Orientation = Global.Telerik.Web.UI.TabStripOrientation.HorizontalTop
            ctrl.SelectedIndex = 0
            ctrl.MultiPageID = "RadMultiPage1"
            ctrl.Skin = "Metro"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(1018, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.CausesValidation = False
            Me.__BuildControl__control27(ctrl.Tabs)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Value = "CopyLink"
            item.Selected = True
            item.Text = "<span style=""vertical-align: baseline; color: #CC0033;"">Copy & Link</span>"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Value = "Copy"
            item.Text = "<span style=""vertical-align: baseline; color: #CC0033;"">Copy</span>"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Value = "Move"
            item.Text = "<span style=""vertical-align: baseline; color: #CC0033;"">Move</span>"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control30())
            __ctrl.Add(Me.__BuildControl__control31())
            __ctrl.Add(Me.__BuildControl__control32())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCopyMoveRadioList() As Global.System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As Global.System.Web.UI.WebControls.RadioButtonList = New Global.System.Web.UI.WebControls.RadioButtonList()
            Me.CopyMoveRadioList = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CopyMoveRadioList"
            ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.AutoPostBack = True
            Me.__BuildControl__control29(ctrl.Items)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxPanel2() As Global.Telerik.Web.UI.RadAjaxPanel
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
            Me.RadAjaxPanel2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxPanel2"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControlCopyMoveRadioList())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlVertSpacingImage1() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.VertSpacingImage1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "VertSpacingImage1"
            ctrl.ImageUrl = "~/images/spacer.gif"
            ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltbAvailableFilter() As Global.Telerik.Web.UI.RadTextBox
            Dim ctrl As Global.Telerik.Web.UI.RadTextBox = New Global.Telerik.Web.UI.RadTextBox()
            Me.tbAvailableFilter = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "tbAvailableFilter"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(320, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(22, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.EmptyMessage = "Filter ..."
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As Global.Telerik.Web.UI.RadButtonIcon)
            __ctrl.PrimaryIconCssClass = "rbClear"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrbtnClear() As Global.Telerik.Web.UI.RadButton
            Dim ctrl As Global.Telerik.Web.UI.RadButton = New Global.Telerik.Web.UI.RadButton()
            Me.rbtnClear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rbtnClear"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(24, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.AutoPostBack = True
            Me.__BuildControl__control33(ctrl.Icon)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSourcePasswordLists() As Global.Telerik.Web.UI.RadListBox
            Dim ctrl As Global.Telerik.Web.UI.RadListBox = New Global.Telerik.Web.UI.RadListBox()
            Me.SourcePasswordLists = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SourcePasswordLists"
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(350, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(350, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Multiple
            ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
            ctrl.OnClientSelectedIndexChanged = "OnClientSelectedIndexChanged"
            ctrl.AutoPostBack = False
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px;")
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSourcePasswordListsCount() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            Me.SourcePasswordListsCount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SourcePasswordListsCount"
            ctrl.Text = "Count: 0"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxPanel1() As Global.Telerik.Web.UI.RadAjaxPanel
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
            Me.RadAjaxPanel1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxPanel1"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(350, Global.System.Web.UI.WebControls.UnitType.Pixel)
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 3px;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2147, 310, True))
            parser.AddParsedSubObject(Me.__BuildControltbAvailableFilter())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
            parser.AddParsedSubObject(Me.__BuildControlrbtnClear())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    </table>" & vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlSourcePasswordLists())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlSourcePasswordListsCount())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage3() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.Image3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image3"
            ctrl.ImageUrl = "~/images/spacer.gif"
            ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSelectAllButton() As Global.System.Web.UI.WebControls.LinkButton
            Dim ctrl As Global.System.Web.UI.WebControls.LinkButton = New Global.System.Web.UI.WebControls.LinkButton()
            Me.SelectAllButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SelectAllButton"
            ctrl.CssClass = "stLink2"
            ctrl.CausesValidation = False
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding: 0px;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Select All"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage1() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.Image1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image1"
            ctrl.ImageUrl = "~/images/spacer.gif"
            ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSourcePasswords() As Global.Telerik.Web.UI.RadListBox
            Dim ctrl As Global.Telerik.Web.UI.RadListBox = New Global.Telerik.Web.UI.RadListBox()
            Me.SourcePasswords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SourcePasswords"
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(380, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(250, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Multiple
            ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px;")
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSourcePasswordsCount() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            Me.SourcePasswordsCount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SourcePasswordsCount"
            ctrl.Text = "Count: 0"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxPanel5() As Global.Telerik.Web.UI.RadAjaxPanel
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
            Me.RadAjaxPanel5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxPanel5"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(250, Global.System.Web.UI.WebControls.UnitType.Pixel)
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 3px;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlSourcePasswords())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                     "))
            parser.AddParsedSubObject(Me.__BuildControlSourcePasswordsCount())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage4() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.Image4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image4"
            ctrl.ImageUrl = "~/images/spacer.gif"
            ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage5() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.Image5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image5"
            ctrl.ImageUrl = "~/images/spacer.gif"
            ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltbAvailableFilter2() As Global.Telerik.Web.UI.RadTextBox
            Dim ctrl As Global.Telerik.Web.UI.RadTextBox = New Global.Telerik.Web.UI.RadTextBox()
            Me.tbAvailableFilter2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "tbAvailableFilter2"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(320, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(22, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.EmptyMessage = "Filter ..."
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As Global.Telerik.Web.UI.RadButtonIcon)
            __ctrl.PrimaryIconCssClass = "rbClear"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrbtnClear2() As Global.Telerik.Web.UI.RadButton
            Dim ctrl As Global.Telerik.Web.UI.RadButton = New Global.Telerik.Web.UI.RadButton()
            Me.rbtnClear2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rbtnClear2"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(24, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.AutoPostBack = True
            Me.__BuildControl__control34(ctrl.Icon)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDestinationPasswordList() As Global.Telerik.Web.UI.RadListBox
            Dim ctrl As Global.Telerik.Web.UI.RadListBox = New Global.Telerik.Web.UI.RadListBox()
            Me.DestinationPasswordList = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DestinationPasswordList"
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(350, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(350, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Single
            ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px;")
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDestinationPasswordListCount() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            Me.DestinationPasswordListCount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DestinationPasswordListCount"
            ctrl.Text = "Count: 0"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxPanel6() As Global.Telerik.Web.UI.RadAjaxPanel
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
            Me.RadAjaxPanel6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxPanel6"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(350, Global.System.Web.UI.WebControls.UnitType.Pixel)
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 3px;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2457, 311, True))
            parser.AddParsedSubObject(Me.__BuildControltbAvailableFilter2())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                 "))
            parser.AddParsedSubObject(Me.__BuildControlrbtnClear2())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    </table>" & vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlDestinationPasswordList())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    " & vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlDestinationPasswordListCount())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAccessPermissionsPage() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
            Me.AccessPermissionsPage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AccessPermissionsPage"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2768, 623, True))
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel2())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3391, 696, True))
            parser.AddParsedSubObject(Me.__BuildControlVertSpacingImage1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>"))
            parser.AddParsedSubObject(Me.__BuildControlImage3())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4087, 300, True))
            parser.AddParsedSubObject(Me.__BuildControlSelectAllButton())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(")</div>" & vbCrLf & "                                                "))
            parser.AddParsedSubObject(Me.__BuildControlImage1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel5())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("                                               " & vbCrLf & "                                            </td>" & vbCrLf & vbCrLf & "                                            <td>"))
            parser.AddParsedSubObject(Me.__BuildControlImage4())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                                            <td style=""width: 350px; vertical-align: top;"">" & vbCrLf & "                                                <b>Destination Password List</b>"))
            parser.AddParsedSubObject(Me.__BuildControlImage5())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<br />" & vbCrLf & "                                                "))
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel6())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4387, 348, True))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPage1() As Global.Telerik.Web.UI.RadMultiPage
            Dim ctrl As Global.Telerik.Web.UI.RadMultiPage = New Global.Telerik.Web.UI.RadMultiPage()
            Me.RadMultiPage1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadMultiPage1"
            ctrl.SelectedIndex = 0
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(1016, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(495, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.CssClass = "multiPage"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <!-- Start of AccessPermissionsPage -->" & vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlAccessPermissionsPage())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & "    <!-- End of AccessPermissionsPage -->" & vbCrLf & vbCrLf & "             "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlStatusLabel() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            Me.StatusLabel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "StatusLabel"
            ctrl.Text = "Status:" & ChrW(160)
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "float: left;")
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlloadingImage1() As Global.System.Web.UI.WebControls.Image
            Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
            Me.loadingImage1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "loadingImage1"
            ctrl.ImageUrl = "~/images/loading.gif"
            ctrl.CssClass = ""
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; padding-left: 10px;")
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMoveButton() As Global.System.Web.UI.WebControls.LinkButton
            Dim ctrl As Global.System.Web.UI.WebControls.LinkButton = New Global.System.Web.UI.WebControls.LinkButton()
            Me.MoveButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MoveButton"
            ctrl.CssClass = "stLink2"
            ctrl.CausesValidation = False
            ctrl.OnClientClick = "return confirmMove();"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Copy/Move"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlResetButton() As Global.System.Web.UI.WebControls.LinkButton
            Dim ctrl As Global.System.Web.UI.WebControls.LinkButton = New Global.System.Web.UI.WebControls.LinkButton()
            Me.ResetButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ResetButton"
            ctrl.CssClass = "stLink2"
            ctrl.CausesValidation = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Reset"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCancelButton() As Global.System.Web.UI.WebControls.LinkButton
            Dim ctrl As Global.System.Web.UI.WebControls.LinkButton = New Global.System.Web.UI.WebControls.LinkButton()
            Me.CancelButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CancelButton"
            ctrl.CssClass = "stLink2"
            ctrl.CausesValidation = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Cancel"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Global.Telerik.Web.UI.RadAjaxPanel
            Dim ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
            Me.MainPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MainPanel"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100, Global.System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.Height = New Global.System.Web.UI.WebControls.Unit(100, Global.System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.CssClass = "mainPanel"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "<div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "    <div class=""title"">"))
            parser.AddParsedSubObject(Me.__BuildControlImage2())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4735, 633, True))
            parser.AddParsedSubObject(Me.__BuildControlRadTabStrip1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & "    " & vbCrLf & vbTab & vbTab & "    "))
            parser.AddParsedSubObject(Me.__BuildControlRadMultiPage1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & "        </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr><td>" & vbCrLf & "                <table style=""width: 1020px; margin-top: 3px;"">" & vbCrLf & "                   <tr>" & vbCrLf & "                       <td>"))
            parser.AddParsedSubObject(Me.__BuildControlStatusLabel())
            parser.AddParsedSubObject(Me.__BuildControlloadingImage1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                       <td><div style=""text-align: right"">" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControlMoveButton())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControlResetButton())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControlCancelButton())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                       </td>" & vbCrLf & "                   </tr>" & vbCrLf & "                </table>" & vbCrLf & "                </td>" & vbCrLf & "        </tr>" & vbCrLf & "</table>" & vbCrLf & "       </div>" & vbCrLf & "            </div>" & vbCrLf & "      "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlShowPasswordsButton() As Global.System.Web.UI.WebControls.LinkButton
            Dim ctrl As Global.System.Web.UI.WebControls.LinkButton = New Global.System.Web.UI.WebControls.LinkButton()
            Me.ShowPasswordsButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ShowPasswordsButton"
            ctrl.CausesValidation = False
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Export"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As Global.System.Web.UI.HtmlControls.HtmlForm
            Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlForm = New Global.System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(Me.__BuildControlRadScriptManager1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlMainPanel())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlShowPasswordsButton())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_passwords_bulkmove_aspx)
            __ctrl.AsyncTimeout = Global.System.TimeSpan.Parse("01:00:00")
            __ctrl.ViewStateEncryptionMode = Global.System.Web.UI.ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControlHead1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>"))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -870175571
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
