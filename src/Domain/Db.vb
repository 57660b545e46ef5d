Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ' Runs the BLL classes' SQL on the site's database; values go in as @p0, @p1, ...
    Friend Module Db

        Private Function NewCommand(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Private Function Open() As NpgsqlConnection
            ' Reads the connection string named IvParticulate from the config file, and each call
            ' opens a new connection.
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("IvParticulate").ConnectionString)
            con.Open()
            Return con
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            ' The reader, command and connection are disposed only after DataTable.Load has copied
            ' every row, so the returned table stays usable once the connection is closed.
            Using con As NpgsqlConnection = Open(), cmd As NpgsqlCommand = NewCommand(con, sql, values), rd As NpgsqlDataReader = cmd.ExecuteReader()
                dt.Load(rd)
            End Using
            Return dt
        End Function

        Public Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using con As NpgsqlConnection = Open(), cmd As NpgsqlCommand = NewCommand(con, sql, values)
                ' Returns the number of rows the statement affected, which the BLL methods compare
                ' against 1 or 0 to decide success.
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

    End Module

End Namespace
