Namespace Passwordstate

    ''' <summary>
    ''' Writes audit rows through Db; each row also records the signed-in user and the current local
    ''' time, so callers pass only the activity, the description and the IDs.
    ''' </summary>
    Public Class Audit

        ''' <summary>A row in [Auditing] with the signed-in user and the time.</summary>
        Public Shared Sub AddHostAuditing(Activity As String, Description As String, PasswordListID As String, PasswordID As String, HostID As String)
            ' The seven values are bound by position to the seven "?" placeholders, so their order
            ' must match the column list. DeleteHostDocument passes "" for both list and password
            ' IDs, so only HostID is filled.
            Db.Execute("INSERT INTO [Auditing] (Activity, Description, UserID, PasswordListID, PasswordID, HostID, AuditDate) VALUES (?, ?, ?, ?, ?, ?, ?)",
                       Activity, Description, Db.CurrentUserID(), NullIfEmpty(PasswordListID), NullIfEmpty(PasswordID), NullIfEmpty(HostID), Db.Stamp(DateTime.Now))
        End Sub

        ''' <summary>
        ''' Turns "" or Nothing into DBNull, so an absent ID is stored as NULL rather than an empty
        ''' string.
        ''' </summary>
        Private Shared Function NullIfEmpty(value As String) As Object
            If String.IsNullOrEmpty(value) Then Return DBNull.Value
            Return value
        End Function

    End Class

End Namespace
