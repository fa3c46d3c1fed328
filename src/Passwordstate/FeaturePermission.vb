Namespace Passwordstate

    Public Class FeaturePermission

        ''' <summary>"True" when the user has been granted the feature, else "False".</summary>
        Public Shared Function QueryFeaturesAccess(Feature As String, UserID As String) As String
            Dim table As DataTable = Db.Query("SELECT Feature FROM FeaturePermissions WHERE Feature = ? AND UserID = ?", Feature, UserID)
            Return If(table.Rows.Count > 0, "True", "False")
        End Function

        ''' <summary>The features granted to the signed-in user, one row each (column Feature).</summary>
        Public Shared Function QueryAllFeaturesAccess() As DataTable
            Return Db.Query("SELECT Feature FROM FeaturePermissions WHERE UserID = ? ORDER BY Feature", Db.CurrentUserID())
        End Function

    End Class

End Namespace
