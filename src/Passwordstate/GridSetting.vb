Namespace Passwordstate

    Public Class GridSetting

        ''' <summary>
        ''' Applies the page size the signed-in user saved for this grid and screen resolution:
        ''' 0 turns paging off; with nothing saved the grid stays as built.
        ''' </summary>
        Public Shared Sub LoadGridSettings(GridName As String, ScreenResolution As String, Grid As Telerik.Web.UI.RadGrid)
            Dim table As DataTable = Db.Query("SELECT PageSize FROM GridSettings WHERE UserID = ? AND GridName = ? AND ScreenResolution = ?",
                                              Db.CurrentUserID(), GridName, If(ScreenResolution, ""))
            If table.Rows.Count = 0 Then Return
            Dim pageSize As Integer = CInt(table.Rows(0)("PageSize"))
            If pageSize = 0 Then
                Grid.AllowPaging = False
            Else
                Grid.AllowPaging = True
                Grid.PageSize = pageSize
            End If
        End Sub

        ''' <summary>Saves (or replaces) the signed-in user's page size for this grid and screen resolution.</summary>
        Public Shared Sub SaveGridSettings(GridName As String, ScreenResolution As String, Grid As Telerik.Web.UI.RadGrid, PageSize As Integer)
            Db.Execute("INSERT OR REPLACE INTO GridSettings (UserID, GridName, ScreenResolution, PageSize) VALUES (?, ?, ?, ?)",
                       Db.CurrentUserID(), GridName, If(ScreenResolution, ""), PageSize)
        End Sub

    End Class

End Namespace
