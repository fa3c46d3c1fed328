Imports System.Web

Namespace Passwordstate

    Public Class SessionRecording

        ''' <summary>Starts a recording row for the session; its ID goes into Session("SessionRecordingID").</summary>
        Public Shared Sub StartSessionRecording(HostName As String, UserID As String, UserName As String, ConnectionType As String, SiteID As String)
            ' Db.Insert runs the INSERT and returns the new row's ID, read on the same connection.
            ' StartTime is stored in Stamp's fixed text format.
            Dim id As Long = Db.Insert("INSERT INTO SessionRecordings (HostName, UserID, UserName, ConnectionType, SiteID, StartTime) VALUES (?, ?, ?, ?, ?, ?)",
                                       HostName, UserID, UserName, ConnectionType, SiteID, Db.Stamp(DateTime.Now))
            ' The ID is stored as text and overwrites any earlier SessionRecordingID in this
            ' session, so only the most recent recording can be read back.
            HttpContext.Current.Session("SessionRecordingID") = id.ToString()
        End Sub

    End Class

End Namespace
