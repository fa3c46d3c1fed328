Imports System.Web

Namespace Passwordstate

    Public Class Document

        ''' <summary>The host's documents; FileSize is the content's size in bytes.</summary>
        Public Shared Function QueryHostDocuments(HostID As String) As DataTable
            ' FileSize is computed in SQL from the content cast to BLOB, which counts bytes, so
            ' the listing never loads DocumentContent itself.
            Return Db.Query("SELECT DocumentID, DocumentName, DocumentDescription, HostID, Modified, ModifiedBy, " &
                            "length(CAST(DocumentContent AS BLOB)) AS FileSize FROM Documents WHERE HostID = ? ORDER BY DocumentName", HostID)
        End Function

        Public Shared Function QueryHostDocument(DocumentID As String) As DataTable
            ' Filters by DocumentID alone. The returned row carries HostID, so the content can be
            ' matched against the host being viewed.
            Return Db.Query("SELECT DocumentID, DocumentName, DocumentContent, HostID FROM Documents WHERE DocumentID = ?", DocumentID)
        End Function

        ''' <summary>Deletes the host's document and audits it ("Document Deleted").</summary>
        Public Shared Sub DeleteHostDocument(DocumentID As String, HostID As String, HostName As String, DocumentName As String)
            ' Because HostID is also in the WHERE clause, a DocumentID that belongs to another
            ' host deletes nothing.
            Dim deleted As Integer = Db.Execute("DELETE FROM Documents WHERE DocumentID = ? AND HostID = ?", DocumentID, HostID)
            ' With no row removed, no audit entry is written.
            If deleted = 0 Then Return
            Dim session As SessionState.HttpSessionState = HttpContext.Current.Session
            ' The message is built from the session's FirstName, Surname and UserID. The empty
            ' list and password IDs are stored as NULL by AddHostAuditing.
            Audit.AddHostAuditing("Document Deleted", session("FirstName") & " " & session("Surname") & " (" & session("UserID") & ") deleted the document '" &
                                  DocumentName & "' from the Host record '" & HostName & "'.", "", "", HostID)
        End Sub

    End Class

End Namespace
