Namespace Passwordstate

    Public Class User

        ''' <summary>Stores the host as the signed-in user's last node of the hosts navigation tree.</summary>
        Public Shared Sub UpdateLastHostsNavTreeNode(HostID As String)
            Db.Execute("UPDATE Users SET LastHostsNavTreeNode = ? WHERE UserID = ?", If(HostID, ""), Db.CurrentUserID())
        End Sub

    End Class

End Namespace
