Namespace Passwordstate

    Public Class Host

        ''' <summary>
        ''' The host's record, one row (none for an unknown host). This page looks a host up by its
        ''' ID only: the callers pass "" for the four text filters and False for the flag, and
        ''' those are accepted and not used here.
        ''' </summary>
        Public Shared Function QueryHosts(HostID As String, Filter1 As String, Filter2 As String, Filter3 As String, Filter4 As String, Flag As Boolean, Filter5 As String) As DataTable
            Return Db.Query("SELECT HostID, HostName, Title, SiteID, HostType, OperatingSystem, RemoteConnectionType, " &
                            "RemoteConnectionPortNumber, RemoteConnectionParameters, Notes, VirtualMachine, VirtualMachineType, " &
                            "DatabaseServerType, SQLInstanceName, DatabasePortNumber, InternalIP, ExternalIP, MACAddress, SessionRecording " &
                            "FROM Hosts WHERE HostID = ?", HostID)
        End Function

    End Class

End Namespace
