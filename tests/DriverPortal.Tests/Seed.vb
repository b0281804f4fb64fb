Imports System.Data.SqlClient

''' <summary>Rows the portal tests work on, written straight into the database behind the portal.</summary>
Public Module Seed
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

    ''' <summary>A driver of a new contract with a portal account signed in by e-mail/"Secret#1"; answers the account.</summary>
    Public Function DriverWithAccount() As Logic.DriverAccount
        Dim contract = Insert("INSERT INTO ServiceContract (DbaName) VALUES (@p0)", Unique("Contract "))
        Dim account As New Logic.DriverAccount With {.email = Unique("drv") & "@example.test", .nameFirst = "Dana", .nameLast = "Driver", .phone = "5550100"}
        account.Create()
        account.ChangePassword("Secret#1")
        Insert("INSERT INTO Driver (ContractID, FirstName, LastName, MiddleName, Email, DriverAccountID) VALUES (@p0, 'Dana', 'Driver', '', @p1, @p2)", contract, account.email, account.id)
        Return New Logic.DriverAccount(account.id)
    End Function
End Module
