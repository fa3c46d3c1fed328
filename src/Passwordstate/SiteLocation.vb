Namespace Passwordstate

    Public Class SiteLocation

        ''' <summary>SiteID and SiteLocation of the sites whose name contains every search text ("" matches all).</summary>
        Public Shared Function QuerySiteLocations(SearchTextArray() As String) As DataTable
            Dim sql As String = "SELECT SiteID, SiteLocation FROM SiteLocations WHERE 1 = 1"
            Dim values As New List(Of Object)
            For Each text As String In SearchTextArray
                If text <> "" Then
                    sql &= " AND SiteLocation LIKE ?"
                    values.Add("%" & text & "%")
                End If
            Next
            Return Db.Query(sql & " ORDER BY SiteLocation", values.ToArray())
        End Function

    End Class

End Namespace
