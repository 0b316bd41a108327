Namespace Passwordstate

    Public Class Password

        ''' <summary>
        ''' The passwords of one list, with the list's tree path. The page passes SearchCriteria ""
        ''' (no filter) alone.
        ''' </summary>
        Public Shared Function QueryPasswords_Admin(ByVal PasswordListID As Integer, ByVal SearchCriteria As String) As DataTable
            ' The JOIN adds the owning list's TreePath to each password row. A list with no
            ' passwords gives an empty table.
            Return Query("SELECT p.PasswordID, p.Title, p.Description, l.TreePath, p.PasswordResetEnabled FROM Passwords p " &
                "JOIN PasswordLists l ON l.PasswordListID = p.PasswordListID WHERE p.PasswordListID = @PasswordListID ORDER BY p.Title",
                "@PasswordListID", PasswordListID)
        End Function

        ''' <summary>
        ''' Puts the password into the destination list, and audits the move.
        ''' </summary>
        Public Shared Sub MovePassword(ByVal PasswordID As Integer, ByVal DestinationPasswordListID As Integer, ByVal DestinationPasswordList As String,
                                       ByVal SourcePasswordListID As Integer, ByVal SourcePasswordList As String, ByVal SourceTreePath As String, ByVal DestinationTreePath As String)
            ' Only PasswordListID changes, so the password keeps its PasswordID. The audit row
            ' below is written whether or not any row was updated.
            Execute("UPDATE Passwords SET PasswordListID = @DestinationID WHERE PasswordID = @PasswordID",
                "@DestinationID", DestinationPasswordListID, "@PasswordID", PasswordID)
            AddAuditRecord(PasswordID, "Password Moved", SourcePasswordList, SourceTreePath, DestinationPasswordList, DestinationTreePath)
        End Sub

        ''' <summary>
        ''' Adds a copy of the password, with all of its values, to the destination list, and audits
        ''' the copy. CopyType "CopyLink" also links the copy to its original.
        ''' </summary>
        Public Shared Sub CopyPassword(ByVal PasswordID As Integer, ByVal DestinationPasswordListID As Integer, ByVal DestinationPasswordList As String,
                                       ByVal SourcePasswordList As String, ByVal CopyType As String, ByVal SourceTreePath As String, ByVal DestinationTreePath As String)
            ' DBNull.Value binds as SQL NULL, so a plain copy has no LinkedPasswordID.
            Dim linkedPasswordID As Object = DBNull.Value
            Dim activity As String = "Password Copied"
            ' Any CopyType other than "CopyLink", such as "Copy", makes an unlinked copy.
            If CopyType = "CopyLink" Then
                linkedPasswordID = PasswordID
                activity = "Password Copied and Linked"
            End If

            ' INSERT … SELECT copies the source row's values in one statement, and PasswordID is
            ' left out of the column list. Copying password 1 into list 3 with CopyLink adds a row
            ' with PasswordListID 3 and LinkedPasswordID 1.
            Execute("INSERT INTO Passwords (PasswordListID, Title, UserName, Password, Description, PasswordResetEnabled, LinkedPasswordID) " &
                "SELECT @DestinationID, Title, UserName, Password, Description, PasswordResetEnabled, @LinkedPasswordID FROM Passwords WHERE PasswordID = @PasswordID",
                "@DestinationID", DestinationPasswordListID, "@LinkedPasswordID", linkedPasswordID, "@PasswordID", PasswordID)

            ' The audit row names the original PasswordID, not the new copy's.
            AddAuditRecord(PasswordID, activity, SourcePasswordList, SourceTreePath, DestinationPasswordList, DestinationTreePath)
        End Sub

        Private Shared Sub AddAuditRecord(ByVal PasswordID As Integer, ByVal Activity As String, ByVal SourcePasswordList As String, ByVal SourceTreePath As String,
                                          ByVal DestinationPasswordList As String, ByVal DestinationTreePath As String)
            ' AuditDate is stored as sortable local-time text. UserID comes from the session that
            ' QuerySessionStatus filled, so a current HttpContext with a session is needed. The
            ' description reads, for example: From list 'Web' (Tree Path = \) to list 'Servers'
            ' (Tree Path = \IT).
            Execute("INSERT INTO Auditing (AuditDate, UserID, PasswordID, Activity, Description) VALUES (@AuditDate, @UserID, @PasswordID, @Activity, @Description)",
                "@AuditDate", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), "@UserID", HttpContext.Current.Session("UserID"),
                "@PasswordID", PasswordID, "@Activity", Activity, "@Description", "From list '" & SourcePasswordList & "' (Tree Path = " & SourceTreePath & ") to list '" & DestinationPasswordList & "' (Tree Path = " & DestinationTreePath & ")")
        End Sub

    End Class

End Namespace
