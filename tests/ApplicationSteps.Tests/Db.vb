Imports System.Data.SqlClient

''' <summary>The rows the walks start from, written straight into the database behind the sites.</summary>
Public Module Db
    ''' <summary>The seeded driver (Database/03-seed.sql): account 1, on contract 1.</summary>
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

    ''' <summary>An application the seeded driver has started on contract 1.</summary>
    Public Function NewApplication() As Integer
        Return Convert.ToInt32(Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit) VALUES (1, 1, 'incomplete', 1); SELECT CAST(SCOPE_IDENTITY() AS int);"))
    End Function

    Public Function Column(appId As Integer, name As String) As Object
        Return Scalar("SELECT " & name & " FROM web_DriverApplication WHERE id=@p0", appId)
    End Function
End Module
