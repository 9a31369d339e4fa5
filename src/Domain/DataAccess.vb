Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ' Runs a query on the database that Web.config names; each value is passed as the parameter @p0, @p1, ...
    Friend Module DataAccess
        Friend Function GetDataTable(ByVal sSql As String, ByVal ParamArray oValues() As Object) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                Using cmd As New NpgsqlCommand(sSql, con)
                    For i As Integer = 0 To oValues.Length - 1
                        cmd.Parameters.AddWithValue("p" & i, oValues(i))
                    Next
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function
    End Module
End Namespace
