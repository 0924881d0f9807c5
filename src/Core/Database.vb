Namespace Cylaza.Sysatro.CAS.Core
    ' Runs a select against the database that web.config's connection string "LeadSearch" names.
    Friend Module Database
        Friend Function Fill(ByVal sql As String) As DataTable
            Dim table As New DataTable()
            Using connection As New Npgsql.NpgsqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("LeadSearch").ConnectionString),
                  adapter As New Npgsql.NpgsqlDataAdapter(sql, connection)
                adapter.Fill(table)
            End Using
            Return table
        End Function
    End Module
End Namespace
