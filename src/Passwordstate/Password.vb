Imports System.Web

Namespace Passwordstate

    Public Class Password

        ''' <summary>
        ''' Puts the password's check-out settings into the session: RequiresCheckOut ("True"/"False",
        ''' from its list), CheckOutUserID ("" when not checked out or the check-out has ended),
        ''' PasswordListID, CheckInHour, CheckInMin (the list's check-out length) and LinkID; with
        ''' SQLCredential True the same names prefixed "SQL".
        ''' </summary>
        Public Shared Sub QueryPasswordCheckOutSettings(PasswordID As String, SQLCredential As Boolean)
            Dim session As SessionState.HttpSessionState = HttpContext.Current.Session
            Dim prefix As String = If(SQLCredential, "SQL", "")
            Dim table As DataTable = Db.Query(
                "SELECT pl.RequiresCheckOut, " &
                "CASE WHEN p.CheckOutUserID IS NOT NULL AND p.CheckOutUntil > ? THEN p.CheckOutUserID ELSE '' END AS CheckOutUserID, " &
                "p.PasswordListID, pl.CheckInHour, pl.CheckInMin, p.LinkID " &
                "FROM Passwords p JOIN PasswordLists pl ON pl.PasswordListID = p.PasswordListID WHERE p.PasswordID = ?",
                Db.Stamp(DateTime.Now), PasswordID)

            If table.Rows.Count = 0 Then
                session(prefix & "RequiresCheckOut") = "False"
                session(prefix & "CheckOutUserID") = ""
                session(prefix & "PasswordListID") = ""
                session(prefix & "CheckInHour") = "0"
                session(prefix & "CheckInMin") = "0"
                session(prefix & "LinkID") = ""
                Return
            End If

            Dim row As DataRow = table.Rows(0)
            For Each name As String In {"RequiresCheckOut", "CheckOutUserID", "PasswordListID", "CheckInHour", "CheckInMin", "LinkID"}
                session(prefix & name) = row(name).ToString()
            Next
        End Sub

        ''' <summary>
        ''' Checks the password (and the passwords sharing its LinkID) out to the signed-in user
        ''' until now plus CheckInHour hours and CheckInMin minutes, and audits it. No PasswordID: nothing.
        ''' </summary>
        Public Shared Sub CheckOutPassword(PasswordID As String, PasswordListID As String, CheckInHour As String, CheckInMin As String, LinkID As String)
            If String.IsNullOrEmpty(PasswordID) Then Return ' no password (the logged in AD account item): nothing to check out
            Dim hours As Integer = CInt(Val(CheckInHour))
            Dim minutes As Integer = CInt(Val(CheckInMin))
            Dim link As String = If(LinkID, "")
            Db.Execute("UPDATE Passwords SET CheckOutUserID = ?, CheckOutUntil = ? WHERE PasswordID = ? OR (? <> '' AND LinkID = ?)",
                       Db.CurrentUserID(), Db.Stamp(DateTime.Now.AddHours(hours).AddMinutes(minutes)), PasswordID, link, link)
            Audit.AddHostAuditing("Password Checked Out", "Checked out to " & Db.CurrentUserID() & " for " & hours & " hour(s) " & minutes & " minute(s).",
                                  PasswordListID, PasswordID, Convert.ToString(HttpContext.Current.Session("HostID")))
        End Sub

    End Class

End Namespace
