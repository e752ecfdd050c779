Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ' Runs the store's SQL on the database of connection string StoreDb; values go in as @p0, @p1, ...
    Friend NotInheritable Class DataAccess

        ''' <summary>
        ''' Returns an already opened connection; the caller owns it and must dispose it, and a
        ''' failed connect throws from con.Open.
        ''' </summary>
        Public Shared Function Open() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("StoreDb").ConnectionString)
            con.Open()
            Return con
        End Function

        Public Shared Function NewCommand(ByVal con As NpgsqlConnection, ByVal sSql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sSql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Opens its own connection for this one query and closes it after Fill; a query with no
        ''' rows gives an empty table, not Nothing.
        ''' </summary>
        Public Shared Function GetDataTable(ByVal sSql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dtResult As New DataTable
            Using con As NpgsqlConnection = Open(), adapter As New NpgsqlDataAdapter(NewCommand(con, sSql, values))
                adapter.Fill(dtResult)
            End Using
            Return dtResult
        End Function
    End Class
End Namespace
