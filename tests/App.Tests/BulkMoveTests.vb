''' <summary>
''' The jobs of the bulk copy/move page, driven as a browser drives the started page.
''' </summary>
Public Class BulkMoveTests
    Implements IClassFixture(Of PageHost)

    Private ReadOnly Host As PageHost
    Private ReadOnly Page As Browser

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test while sharing the PageHost fixture.
    ''' So each test reseeds the database and opens a fresh browser signed in as admin, and no test
    ''' sees another test's copies or audit rows.
    ''' </summary>
    Public Sub New(ByVal host As PageHost)
        Me.Host = host
        host.Seed()
        Page = New Browser(host, "admin").Open()
    End Sub

    ''' <summary>
    ''' Selecting source lists only changes the form; the passwords appear once ShowPasswordsButton
    ''' posts it.
    ''' </summary>
    Private Sub ShowPasswordsOf(ByVal ParamArray lists As String())
        Page.SelectItems("SourcePasswordLists", lists)
        Page.Post("ShowPasswordsButton")
    End Sub

    <Fact>
    Public Sub AdminSeesPasswordListsWithoutFolders()
        Assert.Equal(200, Page.Status)
        ' The folder \IT (Folder = 1 in the seed) is left out of both boxes, which leaves three
        ' lists each.
        Assert.Equal({"\Finance", "\IT\Servers", "\Web"}, Page.Items("SourcePasswordLists"))
        Assert.Equal({"\Finance", "\IT\Servers", "\Web"}, Page.Items("DestinationPasswordList"))
        Assert.Contains("<span id=""SourcePasswordListsCount"">Count: 3</span>", Page.Html)
        Assert.Contains("<span id=""DestinationPasswordListCount"">Count: 3</span>", Page.Html)
    End Sub

    <Fact>
    Public Sub UserWithoutRoleIsSentToErrorPage()
        Dim other As Browser = New Browser(Host, "user").Open()
        ' "user" holds only the "PS Auditing" role, so the page redirects with 302 instead of
        ' rendering.
        Assert.Equal(302, other.Status)
        Assert.EndsWith("/error/nonsecurityadmin.aspx", other.Location)
    End Sub

    <Fact>
    Public Sub SourceFilterNarrowsAndClearBringsAllBack()
        ' "it" finds \IT\Servers by its tree path, whatever the case.
        Page.SetField("tbAvailableFilter", "it")
        ' The text box has no submit button of its own, so Post sends its name as __EVENTTARGET,
        ' which is how its change reaches the server.
        Page.Post("tbAvailableFilter")
        Assert.Equal({"\IT\Servers"}, Page.Items("SourcePasswordLists"))
        Assert.Contains("Count: 1", Page.Html)
        ' The source filter leaves the destination box at all three lists.
        Assert.Equal(3, Page.Items("DestinationPasswordList").Length)

        Page.Post("rbtnClear")
        Assert.Equal(3, Page.Items("SourcePasswordLists").Length)
        ' Clear also empties the filter text box, so no value="it" remains in the markup.
        Assert.DoesNotContain("value=""it""", Page.Html)
    End Sub

    <Fact>
    Public Sub DestinationFilterNarrowsAndClearBringsAllBack()
        Page.SetField("tbAvailableFilter2", "Web")
        Page.Post("tbAvailableFilter2")
        Assert.Equal({"\Web"}, Page.Items("DestinationPasswordList"))
        Assert.Equal(3, Page.Items("SourcePasswordLists").Length)

        Page.Post("rbtnClear2")
        Assert.Equal(3, Page.Items("DestinationPasswordList").Length)
    End Sub

    <Fact>
    Public Sub SelectingSourceListsShowsTheirPasswords()
        ShowPasswordsOf("\Web", "\IT\Servers")
        ' Passwords of both chosen lists are shown together: admin and root from \Web, and sa from
        ' \IT\Servers.
        Assert.Equal({"admin", "root", "sa"}, Page.Items("SourcePasswords"))
        Assert.Equal({"\IT\Servers", "\Web"}, Page.Items("SourcePasswordLists", "selected"))
        ' Only the markup after the first </select> is searched for the script call.
        Assert.Contains("clearLoadingAnimation();", Page.Html.Substring(Page.Html.IndexOf("</select>")))
        ' A reset-enabled password can't be copied; a list with other generic fields can't be chosen.
        Assert.Equal({"admin"}, Page.Items("SourcePasswords", "disabled"))
        Assert.Equal({"\Finance"}, Page.Items("DestinationPasswordList", "disabled"))

        Page.SetField("CopyMoveRadioList", "Move")
        ' After the switch to Move no password is disabled, since a reset-enabled password may be
        ' moved though not copied.
        Page.Post("CopyMoveRadioList")
        Assert.Equal({"admin", "root", "sa"}, Page.Items("SourcePasswords"))
        Assert.Empty(Page.Items("SourcePasswords", "disabled"))
    End Sub

    <Fact>
    Public Sub SelectAllSelectsEveryEnabledPassword()
        ShowPasswordsOf("\Web", "\IT\Servers")
        Page.Post("SelectAllButton")
        ' The reset-enabled "admin" is disabled while copying, so it stays unselected.
        Assert.Equal({"root", "sa"}, Page.Items("SourcePasswords", "selected"))
    End Sub

    <Fact>
    Public Sub ResetClearsPasswordsAndSourceSelectionOnly()
        ShowPasswordsOf("\Web")
        Page.SelectItems("DestinationPasswordList", "\IT\Servers")
        ' Reset keeps the destination choice; only the password box and the source list selection
        ' are cleared.
        Page.Post("ResetButton")
        Assert.Empty(Page.Items("SourcePasswords"))
        Assert.Empty(Page.Items("SourcePasswordLists", "selected"))
        Assert.Equal({"\IT\Servers"}, Page.Items("DestinationPasswordList", "selected"))
    End Sub

    <Theory>
    <InlineData("CopyLink", "1|;3|1", "Password Copied and Linked")>
    <InlineData("Copy", "1|;3|", "Password Copied")>
    <InlineData("Move", "3|", "Password Moved")>
    Public Sub CopyOrMoveChangesTheDatabaseWithAnAuditRow(ByVal action As String, ByVal rootRows As String, ByVal activity As String)
        ShowPasswordsOf("\Web")
        Page.SetField("CopyMoveRadioList", action)
        ' The mode is set before choosing the password because the mode change posts back, and
        ' Answer rebuilds the form from that response.
        Page.Post("CopyMoveRadioList")
        Page.SelectItems("SourcePasswords", "root")
        Page.SelectItems("DestinationPasswordList", "\IT\Servers")
        Page.Post("MoveButton")

        Assert.Contains("processComplete();", Page.Html)
        ' After a successful run the password box is emptied.
        Assert.Empty(Page.Items("SourcePasswords"))
        ' The list and the linked original of each password titled root.
        Assert.Equal(rootRows, Host.Query("SELECT PasswordListID, IFNULL(LinkedPasswordID, '') FROM Passwords WHERE Title = 'root' AND UserName = 'root' AND Password = 'secret' ORDER BY PasswordListID"))
        ' There is exactly one audit row, written by admin, naming PasswordID 1 and both lists
        ' with their parent tree paths.
        Assert.Equal("admin|1|" & activity & "|From list 'Web' (Tree Path = \) to list 'Servers' (Tree Path = \IT)",
                     Host.Query("SELECT UserID, PasswordID, Activity, Description FROM Auditing"))
    End Sub

    <Fact>
    Public Sub CopyFromSeveralListsAuditsEachPasswordsOwnList()
        ShowPasswordsOf("\Web", "\IT\Servers")
        ' A new source filter drops the source list selection and keeps the passwords.
        Page.SetField("tbAvailableFilter", "e")
        Page.Post("tbAvailableFilter")
        ' sa is copied from \IT\Servers into that same list, and its audit row still records it.
        Page.SelectItems("SourcePasswords", "root", "sa")
        Page.SelectItems("DestinationPasswordList", "\IT\Servers")
        Page.Post("MoveButton")

        Assert.Equal(200, Page.Status)
        ' Each password is audited with its own source list, ordered by AuditID: 1 from Web, then
        ' 3 from Servers.
        Assert.Equal("1|From list 'Web' (Tree Path = \) to list 'Servers' (Tree Path = \IT);" &
                     "3|From list 'Servers' (Tree Path = \IT) to list 'Servers' (Tree Path = \IT)",
                     Host.Query("SELECT PasswordID, Description FROM Auditing ORDER BY AuditID"))
    End Sub

    <Fact>
    Public Sub CopyMoveWithNothingSelectedAlertsAndChangesNothing()
        ShowPasswordsOf("\Web")
        ' Nothing is selected in either box, so the page only alerts.
        Page.Post("MoveButton")
        Assert.Contains("alert(""Please select at least one Source Password, and one Destination Password List", Page.Html)
        ' The three seeded passwords are still there and no audit row was written.
        Assert.Equal("3", Host.Query("SELECT COUNT(*) FROM Passwords"))
        Assert.Equal("", Host.Query("SELECT * FROM Auditing"))
    End Sub

    <Fact>
    Public Sub CancelGoesToDefaultPage()
        Page.Post("CancelButton")
        ' Cancel answers with a redirect, which the browser does not follow because
        ' AllowAutoRedirect is off.
        Assert.Equal(302, Page.Status)
        Assert.EndsWith("/admin/passwords/default.aspx", Page.Location)
    End Sub

End Class

Public Class PassiveNodeTests

    <Fact>
    Public Sub CopyMoveLinkIsDisabledOnPassiveNode()
        ' PageHost(True) starts a server of its own with PassiveNode set to True in web.config,
        ' separate from the shared fixture.
        Using host As New PageHost(True)
            Dim page As Browser = New Browser(host, "admin").Open()
            ' Disabled, with neither the confirmation script nor the postback.
            Assert.Contains("<a id=""MoveButton"" class=""aspNetDisabled stLink2_Disabled"">Copy/Move</a>", page.Html)
        End Using
    End Sub

End Class
