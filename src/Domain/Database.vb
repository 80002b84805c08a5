Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Runs the BLL classes' SQL on the database that the connection string LabDb names; the
    ''' values go in as the parameters @p0, @p1 and so on.
    ''' </summary>
    Friend Module Database

        Function Connect() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("LabDb").ConnectionString)
            con.Open()
            Return con
        End Function

        Function Command(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Function Fill(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As NpgsqlConnection = Connect(), adapter As New NpgsqlDataAdapter(Command(con, sql, values))
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using con As NpgsqlConnection = Connect()
                Return Command(con, sql, values).ExecuteNonQuery()
            End Using
        End Function

    End Module

End Namespace
