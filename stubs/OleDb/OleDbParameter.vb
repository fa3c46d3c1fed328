' Stand-in for the OLE DB provider (SQL Server's, SQLNCLI11) that Mono lacks. OLE DB parameters
' are positional: each "?" in the SQL takes the next parameter in the order they were added, and
' their names are not used.

Namespace System.Data.OleDb

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Items.Add(parameter)
            Return parameter
        End Function
    End Class

End Namespace
