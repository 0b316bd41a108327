Namespace Passwordstate

    Public Class PasswordList

        ''' <summary>
        ''' All password lists and folders. A non-empty SearchCriteria keeps those whose name or tree
        ''' path contains it, ignoring case.
        ''' </summary>
        Public Shared Function QueryPasswordListsForBulkMove(ByVal SearchCriteria As String) As DataTable
            Return Query("SELECT PasswordListID, PasswordList, Description, TreePath, Folder, ImageFileName FROM PasswordLists " &
                "WHERE @SearchCriteria = '' OR instr(lower(PasswordList), lower(@SearchCriteria)) > 0 OR instr(lower(TreePath), lower(@SearchCriteria)) > 0 " &
                "ORDER BY TreePath, PasswordList", "@SearchCriteria", SearchCriteria)
        End Function

        ''' <summary>
        ''' True when both lists have the same generic field settings, so that a password's fields
        ''' carry over from one to the other.
        ''' </summary>
        Public Shared Function CheckCompatibleGenericFieldSettings(ByVal SourcePasswordListID As Integer, ByVal DestinationPasswordListID As Integer) As Boolean
            Dim dt As DataTable = Query("SELECT COUNT(DISTINCT GenericFieldSettings) FROM PasswordLists WHERE PasswordListID IN (@SourceID, @DestinationID)",
                "@SourceID", SourcePasswordListID, "@DestinationID", DestinationPasswordListID)
            Return dt.Rows(0)(0) = 1
        End Function

    End Class

End Namespace
