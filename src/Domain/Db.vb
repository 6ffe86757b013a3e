Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ' Data access of the business classes: PostgreSQL through the connection string "CAS" of web.config.
    ' Values are passed as parameters @p0, @p1, ... in the order given.
    Friend Module Db

        Friend Function Connect() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Friend Function Command(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using con As NpgsqlConnection = Connect(), cmd As NpgsqlCommand = Command(con, sql, values)
                table.Load(cmd.ExecuteReader())
            End Using
            Return table
        End Function

        Friend Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using con As NpgsqlConnection = Connect(), cmd As NpgsqlCommand = Command(con, sql, values)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ' The row of the installation's hospital: with several hospitals (@p0 = "Y") the one with code @p1, else the only one.
        Friend Const HospitalRow As String = " FROM hospital WHERE (@p0 <> 'Y' OR hoc_code = @p1) ORDER BY hoc_code LIMIT 1"

    End Module

End Namespace
