Namespace Passwordstate

    Public Class ExternalLink

        Public Shared Function QueryHostExternalLinks(HostID As String) As DataTable
            ' Each row gives LinkID, URL and Description, ordered by Description.
            Return Db.Query("SELECT LinkID, URL, Description FROM ExternalLinks WHERE HostID = ? ORDER BY Description", HostID)
        End Function

        Public Shared Sub DeleteExternalLink(LinkID As String)
            ' The delete is matched on LinkID alone; an unknown LinkID deletes no rows.
            Db.Execute("DELETE FROM ExternalLinks WHERE LinkID = ?", LinkID)
        End Sub

    End Class

End Namespace
