Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The desktop program's signed-in employee (Employee table). Employee.Password holds the SHA-256 of the
''' password as lower-case hex. Permissions come from UserPermission/Permission; the "Admin" user type has all.
''' Sign-in and sign-out are written to LogInOff.
''' </summary>
Public Class User
    Private Shared _current As User

    Public Property id As Integer
    Public Property username As String = ""
    Public Property firstName As String = ""
    Public Property lastName As String = ""
    Public Property email As String = ""
    Public Property userType As String = ""
    Private ReadOnly _permissions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _knownPermissions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>The signed-in user; Nothing before sign-in.</summary>
    Public Shared ReadOnly Property current As User
        Get
            Return _current
        End Get
    End Property

    Public ReadOnly Property isDeveloper As Boolean
        Get
            Return String.Equals(userType, "Developer", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Public ReadOnly Property isAdmin As Boolean
        Get
            Return String.Equals(userType, "Admin", StringComparison.OrdinalIgnoreCase) OrElse isDeveloper
        End Get
    End Property

    ''' <summary>Signs in an active employee by user name and password; on success sets current and returns True.</summary>
    Public Shared Function Login(username As String, password As String) As Boolean
        Dim user As User = Nothing
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand(
                "SELECT E.ID, E.UserName, E.FirstName, E.LastName, E.Email, E.Password, T.Name AS UserTypeName " &
                "FROM Employee E LEFT JOIN EmployeeType T ON E.UserTypeID=T.ID " &
                "WHERE E.UserName=@username AND ISNULL(E.Inactive,0)=0", connection)
                command.Parameters.AddWithValue("username", If(username, "").Trim)
                Using reader = command.ExecuteReader()
                    If reader.Read() AndAlso String.Equals(Conversion.ToString(reader("Password")), PasswordHash(password), StringComparison.OrdinalIgnoreCase) Then
                        user = New User With {
                            .id = Conversion.ToInteger(reader("ID")),
                            .username = Conversion.ToString(reader("UserName")),
                            .firstName = Conversion.ToString(reader("FirstName")),
                            .lastName = Conversion.ToString(reader("LastName")),
                            .email = Conversion.ToString(reader("Email")),
                            .userType = Conversion.ToString(reader("UserTypeName"))}
                    End If
                End Using
            End Using
            If user Is Nothing Then Return False

            Using command As New SqlCommand("SELECT P.Name, CASE WHEN UP.UserID IS NULL THEN 0 ELSE 1 END AS Granted FROM Permission P LEFT JOIN UserPermission UP ON UP.PermissionID=P.ID AND UP.UserID=@userId", connection)
                command.Parameters.AddWithValue("userId", user.id)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        Dim name = Conversion.ToString(reader("Name"))
                        user._knownPermissions.Add(name)
                        If Conversion.ToBoolean(reader("Granted")) Then user._permissions.Add(name)
                    End While
                End Using
            End Using
            _LogInOff(connection, user.id, "Login")
        End Using
        _current = user
        Return True
    End Function

    ''' <summary>Signs the current user out (written to LogInOff).</summary>
    Public Shared Sub Logout()
        If _current Is Nothing Then Return
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            _LogInOff(connection, _current.id, "Logout")
        End Using
        _current = Nothing
    End Sub

    Private Shared Sub _LogInOff(connection As SqlConnection, userId As Integer, action As String)
        Using command As New SqlCommand("INSERT INTO LogInOff (UserID, DateStamp, LogAction) VALUES (@userId, GETDATE(), @action)", connection)
            command.Parameters.AddWithValue("userId", userId)
            command.Parameters.AddWithValue("action", action)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Whether the user holds the permission. Admins hold every permission; for other users a name that is not in
    ''' the Permission table gives defaultValue.
    ''' </summary>
    Public Function HasPermission(name As String, Optional defaultValue As Boolean = False) As Boolean
        If isAdmin Then Return True
        If Not _knownPermissions.Contains(name) Then Return defaultValue
        Return _permissions.Contains(name)
    End Function

    ''' <summary>The permission check as a function, for the screens' UpdatePerPermissions.</summary>
    Public Function GeneratePermissionFunc() As Func(Of String, Boolean)
        Return Function(name) HasPermission(name)
    End Function

    Public Shared Function ListContractSpecialists() As OrderedDictionary(Of Integer, String)
        Return Employee.ListContractSpecialists()
    End Function

    ''' <summary>SHA-256 of the password, lower-case hex (what Employee.Password holds).</summary>
    Public Shared Function PasswordHash(password As String) As String
        Using sha = SHA256.Create()
            Return String.Concat(sha.ComputeHash(Encoding.UTF8.GetBytes(If(password, ""))).Select(Function(b) b.ToString("x2")))
        End Using
    End Function
End Class
