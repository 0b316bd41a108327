' Lets a security administrator copy or move password records from one or more source password
' lists into a destination list. On first load the page fills the source and destination list
' boxes. Choosing source lists and pressing Show fills the passwords box, tagging each entry with
' its own list's ID, name and tree path. It also rebuilds the destination box so that lists whose
' generic fields don't match a selected source are greyed out. The Move button reads those tags
' and the destination's tags, calls the copy or move routine for each selected password, then
' clears the selections, while filter boxes rebuild either list box from a search string.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports Passwordstate

Public Class admin_passwords_bulkmove
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Server controls from the page markup. WithEvents lets the Handles clauses below attach the
    ''' click, text-changed and selection-changed handlers to them.
    ''' </summary>
    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents RadCodeBlock2 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents RadTabStrip1 As Global.Telerik.Web.UI.RadTabStrip
    Protected WithEvents CopyMoveRadioList As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents RadAjaxPanel2 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents VertSpacingImage1 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents tbAvailableFilter As Global.Telerik.Web.UI.RadTextBox
    Protected WithEvents rbtnClear As Global.Telerik.Web.UI.RadButton
    Protected WithEvents SourcePasswordLists As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents SourcePasswordListsCount As Global.System.Web.UI.WebControls.Label
    Protected WithEvents RadAjaxPanel1 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents Image3 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents SelectAllButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents Image1 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents SourcePasswords As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents SourcePasswordsCount As Global.System.Web.UI.WebControls.Label
    Protected WithEvents RadAjaxPanel5 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents Image4 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Image5 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents tbAvailableFilter2 As Global.Telerik.Web.UI.RadTextBox
    Protected WithEvents rbtnClear2 As Global.Telerik.Web.UI.RadButton
    Protected WithEvents DestinationPasswordList As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents DestinationPasswordListCount As Global.System.Web.UI.WebControls.Label
    Protected WithEvents RadAjaxPanel6 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents AccessPermissionsPage As Global.Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPage1 As Global.Telerik.Web.UI.RadMultiPage
    Protected WithEvents StatusLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents loadingImage1 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents MoveButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents ResetButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents CancelButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents ShowPasswordsButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Typed views of the request's profile and application object, cast to the site's default
    ''' profile and global.asax classes.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' All set-up runs on the first request only. On postbacks the boxes are not refilled here,
        ' so the items and selections the handlers read are the ones built on earlier requests.
        If Not Page.IsPostBack Then
            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            ' Users outside the security-admin role for password lists are redirected away. The
            ' True argument ends the response, so nothing below runs for them.
            If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Password Lists") Then
                Response.Redirect("/error/nonsecurityadmin.aspx", True)
            End If

            Populate_PasswordLists()

            ' Disable a few things if this is a Passive Node
            If Session("PassiveNode") = True Then
                ' Clearing OnClientClick as well as disabling the button means neither the client
                ' script nor a postback from it can start a copy or move on a passive node.
                MoveButton.OnClientClick = Nothing
                MoveButton.CssClass = "stLink2_Disabled"
                MoveButton.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills both list boxes from one unfiltered query, so on first load source and destination
    ''' hold the same lists. Rows are kept only when the Folder column's text is exactly "False", so
    ''' folders and rows with any other value are left out. The counter inserts items in query
    ''' order, but SortItems then reorders each box, so the final order comes from the sort, not the
    ''' query.
    ''' </summary>
    Sub Populate_PasswordLists()
        Dim dt As DataTable = PasswordList.QueryPasswordListsForBulkMove("")
        Dim counter As Integer = 0

        For Each dr As DataRow In dt.Rows

            If dr("Folder").ToString = False.ToString Then

                Dim sourceItem As New RadListBoxItem

                ' Display text joins tree path and list name with one backslash. A root path "\"
                ' with list "Bank" gives "\Bank", while "\Finance" with "Bank" gives
                ' "\Finance\Bank".
                If dr("TreePath").ToString = "\" Then
                    sourceItem.Text = dr("TreePath").ToString & dr("PasswordList")
                Else
                    sourceItem.Text = dr("TreePath").ToString & "\" & dr("PasswordList")
                End If

                sourceItem.Value = dr("PasswordListID")
                sourceItem.ToolTip = dr("Description") & ControlChars.Cr & "(Tree Path = " & dr("TreePath").ToString & ")"
                ' The PasswordList and TreePath attributes are read later by ShowPasswords and
                ' MoveButton_Click, so every item built for either box must carry them.
                sourceItem.Attributes.Add("PasswordList", dr("PasswordList"))
                sourceItem.Attributes.Add("TreePath", dr("TreePath").ToString)

                ' An empty image file name falls back to the default key bullet. Otherwise the
                ' image is taken from the lookup images folder under the stored file name.
                If dr("ImageFileName").ToString = "" Then
                    sourceItem.ImageUrl = "~/images/bullet_key.png"
                Else
                    sourceItem.ImageUrl = "/images/LookupImages/" & dr("ImageFileName").ToString
                End If
                SourcePasswordLists.Items.Insert(counter, sourceItem)

                Dim destinationItem As New RadListBoxItem

                destinationItem.Value = dr("PasswordListID")
                destinationItem.ToolTip = dr("Description") & ControlChars.Cr & "(Tree Path = " & dr("TreePath").ToString & ")"
                destinationItem.Attributes.Add("PasswordList", dr("PasswordList"))
                destinationItem.Attributes.Add("TreePath", dr("TreePath").ToString)

                If dr("TreePath").ToString = "\" Then
                    destinationItem.Text = dr("TreePath").ToString & dr("PasswordList")
                Else
                    destinationItem.Text = dr("TreePath").ToString & "\" & dr("PasswordList")
                End If

                If dr("ImageFileName").ToString = "" Then
                    destinationItem.ImageUrl = "~/images/bullet_key.png"
                Else
                    destinationItem.ImageUrl = "/images/LookupImages/" & dr("ImageFileName").ToString
                End If
                DestinationPasswordList.Items.Insert(counter, destinationItem)

                counter = counter + 1
            End If
        Next

        SourcePasswordLists.DataBind()
        SourcePasswordLists.SortItems()
        DestinationPasswordList.DataBind()
        DestinationPasswordList.SortItems()

        SourcePasswordListsCount.Text = "Count: " & SourcePasswordLists.Items.Count
        DestinationPasswordListCount.Text = "Count: " & DestinationPasswordList.Items.Count
    End Sub

    Protected Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Leaves the page without copying, moving or clearing anything.
        Response.Redirect("default.aspx")
    End Sub

    ''' <summary>
    ''' Rebuilds the source box from the given filter text. Clearing the box first drops any earlier
    ''' source selection, and the passwords box is left as it was. The user must therefore reselect
    ''' source lists and press Show again before the passwords box matches the source box.
    ''' </summary>
    Sub RefreshSourcePasswordLists(ByVal SearchCriteria As String)

        SourcePasswordLists.Items.Clear()

        ' Query the password lists
        Dim dt As DataTable = PasswordList.QueryPasswordListsForBulkMove(SearchCriteria)

        Dim counter As Integer = 0
        For Each dr As DataRow In dt.Rows

            If dr("Folder").ToString = False.ToString Then

                Dim item As New RadListBoxItem

                If dr("TreePath").ToString = "\" Then
                    item.Text = dr("TreePath").ToString & dr("PasswordList")
                Else
                    item.Text = dr("TreePath").ToString & "\" & dr("PasswordList")
                End If

                item.Value = dr("PasswordListID")
                item.ToolTip = dr("Description") & ControlChars.Cr & "(Tree Path = " & dr("TreePath").ToString & ")"
                item.Attributes.Add("PasswordList", dr("PasswordList"))
                item.Attributes.Add("TreePath", dr("TreePath").ToString)

                ' check the generic fields between them both to see if they are compatible
                For Each selectedItem As RadListBoxItem In SourcePasswordLists.SelectedItems

                    If PasswordList.CheckCompatibleGenericFieldSettings(selectedItem.Value, dr("PasswordListID")) = False Then
                        item.Enabled = False
                        item.BackColor = System.Drawing.Color.Transparent
                        item.ForeColor = System.Drawing.Color.DarkGray
                        item.ToolTip = "Incompatible fields for copying/moving password records"
                    End If
                Next

                If dr("ImageFileName").ToString = "" Then
                    item.ImageUrl = "~/images/bullet_key.png"
                Else
                    item.ImageUrl = "/images/LookupImages/" & dr("ImageFileName").ToString
                End If
                SourcePasswordLists.Items.Insert(counter, item)

                counter = counter + 1
            End If
        Next

        SourcePasswordLists.DataBind()
        SourcePasswordLists.SortItems()

        SourcePasswordListsCount.Text = "Count: " & SourcePasswordLists.Items.Count

    End Sub

    ''' <summary>
    ''' Rebuilds the destination box with the given filter text and greys out lists that can't
    ''' receive records from the current source selection. ShowPasswords calls it after filling the
    ''' passwords box, so the compatibility marks follow the source lists the user has just picked.
    ''' </summary>
    Sub RefreshDestinationPasswordLists(ByVal SearchCriteria As String)

        DestinationPasswordList.Items.Clear()

        ' Query the password lists
        Dim dt As DataTable = PasswordList.QueryPasswordListsForBulkMove(SearchCriteria)
        Dim counter As Integer = 0
        For Each dr As DataRow In dt.Rows

            If dr("Folder").ToString = False.ToString Then

                Dim item As New RadListBoxItem

                If dr("TreePath").ToString = "\" Then
                    item.Text = dr("TreePath").ToString & dr("PasswordList")
                Else
                    item.Text = dr("TreePath").ToString & "\" & dr("PasswordList")
                End If

                item.Value = dr("PasswordListID")
                item.ToolTip = dr("Description") & ControlChars.Cr & "(Tree Path = " & dr("TreePath").ToString & ")"
                item.Attributes.Add("PasswordList", dr("PasswordList"))
                item.Attributes.Add("TreePath", dr("TreePath").ToString)

                ' check the generic fields between them both to see if they are compatible
                For Each selectedItem As RadListBoxItem In SourcePasswordLists.SelectedItems

                    ' Each selected source list is checked against this candidate. A single
                    ' incompatible source is enough to disable it and replace its tooltip with the
                    ' incompatibility message. With no source selected, every list stays enabled.
                    If PasswordList.CheckCompatibleGenericFieldSettings(selectedItem.Value, dr("PasswordListID")) = False Then
                        item.Enabled = False
                        item.BackColor = System.Drawing.Color.Transparent
                        item.ForeColor = System.Drawing.Color.DarkGray
                        item.ToolTip = "Incompatible fields for copying/moving password records"
                    End If
                Next

                If dr("ImageFileName").ToString = "" Then
                    item.ImageUrl = "~/images/bullet_key.png"
                Else
                    item.ImageUrl = "/images/LookupImages/" & dr("ImageFileName").ToString
                End If
                DestinationPasswordList.Items.Insert(counter, item)

                counter = counter + 1
            End If
        Next

        DestinationPasswordList.DataBind()
        DestinationPasswordList.SortItems()

        DestinationPasswordListCount.Text = "Count: " & DestinationPasswordList.Items.Count

    End Sub

    ''' <summary>
    ''' Marks every enabled password as selected; disabled ones can't be copied or moved.
    ''' </summary>
    Protected Sub SelectAllButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllButton.Click
        For Each item As RadListBoxItem In SourcePasswords.Items
            item.Selected = item.Enabled
        Next
    End Sub

    Protected Sub ResetButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click

        ' Clears the passwords box and the source selection but leaves the destination box and its
        ' selection as they are.
        SourcePasswords.Items.Clear()
        SourcePasswordsCount.Text = "Count: 0"

        For Each item As RadListBoxItem In SourcePasswordLists.Items
            item.Selected = False
        Next

    End Sub

    Protected Sub MoveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveButton.Click

        ' Check that a source password and a destination list are selected, before proceeding
        If SourcePasswords.SelectedItems.Count = 0 Or DestinationPasswordList.SelectedItems.Count = 0 Then

            ' The alert reaches the browser through the AJAX manager, and the handler returns
            ' before any record is touched.
            RadAjaxManager1.Alert("Please select at least one Source Password, and one Destination Password List, before clicking on the 'Move' button.")
            Exit Sub

        End If


        ' Start Copying Passwords Here
        Dim destinationPasswordListText As String
        Dim sourcePasswordListText As String
        Dim destinationTreePath As String
        Dim sourceTreePath As String
        For Each item As RadListBoxItem In SourcePasswords.SelectedItems

            ' The source list's name and tree path come from item, which ShowPasswords tagged with
            ' its own list; the destination's come from the destination box's selected item.
            sourcePasswordListText = item.Attributes("PasswordList")
            ' Items(SelectedItem.Index) is the destination box's SelectedItem itself. Its name and
            ' tree path are re-read for every password but stay the same across the loop, since
            ' every password goes to that one list.
            destinationPasswordListText = DestinationPasswordList.Items(DestinationPasswordList.SelectedItem.Index).Attributes("PasswordList")
            sourceTreePath = item.Attributes("TreePath")
            destinationTreePath = DestinationPasswordList.Items(DestinationPasswordList.SelectedItem.Index).Attributes("TreePath")

            If CopyMoveRadioList.SelectedValue = "Move" Then
                ' A move also passes the source list ID taken from the password's PasswordListID
                ' attribute. A copy instead passes the radio list's selected value, so the copy
                ' routine receives the chosen mode.
                Password.MovePassword(item.Value, DestinationPasswordList.SelectedItem.Value, destinationPasswordListText, item.Attributes("PasswordListID"), sourcePasswordListText, sourceTreePath, destinationTreePath)
            Else
                Password.CopyPassword(item.Value, DestinationPasswordList.SelectedItem.Value, destinationPasswordListText, sourcePasswordListText, CopyMoveRadioList.SelectedValue, sourceTreePath, destinationTreePath)
            End If

        Next

        ' After the loop the page returns to its idle state: status text reset, loading image
        ' hidden, both selections cleared and the passwords box emptied. A second click therefore
        ' has nothing selected and stops at the check above.
        StatusLabel.Text = "Status:"
        loadingImage1.Style.Add("display", "none")

        For Each item As RadListBoxItem In SourcePasswordLists.Items
            item.Selected = False
        Next

        SourcePasswords.Items.Clear()
        SourcePasswordsCount.Text = "Count: 0"

        For Each item As RadListBoxItem In DestinationPasswordList.Items
            item.Selected = False
        Next

        ' Registers a call to the client-side processComplete function, run when this response is
        ' loaded in the browser.
        ScriptManager.RegisterStartupScript(Me, Page.GetType, "RunJavascript", "processComplete();", True)

    End Sub

    Protected Sub ShowPasswordsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowPasswordsButton.Click
        ' Show only rebuilds the passwords box and the destination box; nothing is copied or moved
        ' until the Move button is pressed.
        ShowPasswords()
    End Sub

    Protected Sub CopyMoveRadioList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMoveRadioList.SelectedIndexChanged
        ' Switching between copy and move rebuilds the passwords box because the reset-enabled
        ' rule in ShowPasswords depends on the mode. Any selection in the passwords box is lost.
        ShowPasswords()
    End Sub

    ''' <summary>
    ''' Fills the passwords box with every password in each selected source list, queried one list
    ''' at a time with an empty search string. Each item keeps its list's image and gets the list's
    ''' ID, name and tree path as attributes, which MoveButton_Click reads to know where each
    ''' password came from. With no source list selected, the box ends up empty.
    ''' </summary>
    Sub ShowPasswords()

        Me.SourcePasswords.Items.Clear()

        For Each passwordListItem As RadListBoxItem In Me.SourcePasswordLists.SelectedItems

            Dim dt As DataTable = Password.QueryPasswords_Admin(passwordListItem.Value, "")

            Dim counter As Integer = 0
            For Each dr As DataRow In dt.Rows

                Dim passwordItem As New RadListBoxItem
                passwordItem.Text = dr("Title")
                passwordItem.Value = dr("PasswordID")
                passwordItem.ToolTip = dr("Description") & ControlChars.Cr & "(Tree Path = " & dr("TreePath").ToString & ")"
                passwordItem.ImageUrl = passwordListItem.ImageUrl
                passwordItem.Attributes.Add("PasswordListID", passwordListItem.Value)
                passwordItem.Attributes.Add("PasswordList", passwordListItem.Attributes("PasswordList"))
                passwordItem.Attributes.Add("TreePath", passwordListItem.Attributes("TreePath"))
                Me.SourcePasswords.Items.Insert(counter, passwordItem)

                ' Outside Move mode, a password with reset enabled is disabled so it can't be
                ' selected, and Select All skips it too. In Move mode it stays selectable.
                If dr("PasswordResetEnabled") = "True" And CopyMoveRadioList.SelectedValue <> "Move" Then
                    ' counter is the index the item was just inserted at, so this targets
                    ' passwordItem. counter restarts at 0 for each source list, which puts each
                    ' later list's passwords ahead of the earlier ones until the sort below runs.
                    Me.SourcePasswords.Items(counter).Enabled = False
                    Me.SourcePasswords.Items(counter).ToolTip = "You cannot Copy a Reset Enabled Password to a different Password List."
                End If

                counter = counter + 1
            Next
            ' Binding and sorting run after each list, so once the last list is added the box
            ' holds all passwords in sorted order.
            Me.SourcePasswords.DataBind()
            Me.SourcePasswords.SortItems()

        Next

        ' The destination box is rebuilt with its current filter so its incompatible-list marks
        ' match the source lists just shown. This also clears any destination selection.
        RefreshDestinationPasswordLists(tbAvailableFilter2.Text)

        SourcePasswordsCount.Text = "Count: " & SourcePasswords.Items.Count

        ' Registers the client-side clearLoadingAnimation call to run when the response loads.
        ScriptManager.RegisterStartupScript(Me, Page.GetType, "RunJavascript", "clearLoadingAnimation();", True)

    End Sub

    Protected Sub tbAvailableFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAvailableFilter.TextChanged
        ' Typing in the source filter rebuilds only the source box; the destination box and
        ' passwords box keep their contents.
        RefreshSourcePasswordLists(tbAvailableFilter.Text)
    End Sub

    Protected Sub rbtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnClear.Click
        ' Emptying the text box as well keeps it in step with the unfiltered list now shown.
        tbAvailableFilter.Text = ""
        RefreshSourcePasswordLists("")
    End Sub

    Protected Sub tbAvailableFilter2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAvailableFilter2.TextChanged
        ' Filtering the destination box reapplies the compatibility check against whichever source
        ' lists are selected at that moment.
        RefreshDestinationPasswordLists(tbAvailableFilter2.Text)
    End Sub

    Protected Sub rbtnClear2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnClear2.Click
        ' Emptying the text box keeps it in step with the unfiltered destination list, which still
        ' gets the compatibility marks for the current source selection.
        tbAvailableFilter2.Text = ""
        RefreshDestinationPasswordLists("")
    End Sub

End Class
