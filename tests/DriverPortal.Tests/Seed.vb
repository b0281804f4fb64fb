Imports System.Data.SqlClient

''' <summary>Rows the portal tests work on, written straight into the database behind the portal.</summary>
Public Module Seed
    ''' <summary>The seeded driver (Database/03-seed.sql): account 1, CAMS driver 1 on contract 1.</summary>
    Public Const DriverEmail As String = "driver@example.test"
    Public Const DriverPassword As String = "Secret#1"

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Function Insert(sql As String, ParamArray values() As Object) As Integer
        Return Convert.ToInt32(Scalar(sql & "; SELECT CAST(SCOPE_IDENTITY() AS int);", values))
    End Function

    Public Function Unique(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function
End Module
