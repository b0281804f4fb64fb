' Runs one SQL batch per call on a fresh connection and answers its single value. Scalar uses the
' main database and ScalarIn any connection string. The extra arguments are bound in order, so the
' SQL names them @p0, @p1 and so on.
Imports System.Data.SqlClient

''' <summary>Rows the tests need, written straight to the SQL Server stand-in.</summary>
Public Module Db
    Public Function Unique(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Return ScalarIn(Logic.Database.ConnectionString, sql, values)
    End Function

    Public Function ScalarIn(connectionString As String, sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlConnection(connectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                ' Nothing means no row came back; DBNull means the value read was NULL.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
