' Loads, signs in, saves and deletes client portal accounts in web_ClientAccount together with
' their contract and permission map rows. _Load fills the fields from one account row, then fills
' the three lists from the map tables on the same connection; both constructors that take
' arguments go through it. Create and Save write the account row and then rewrite both maps
' through _SaveMaps inside one transaction. In the code shown, only ChangePassword writes the
' password, and it needs a saved id; _Verify checks the password during sign-in.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' A client portal user (web_ClientAccount) with its contracts (web_ClientContractsMap) and permissions
''' (web_ClientPermsMap -> web_ClientPerms). The password is kept as a salted PBKDF2 hash ("salt:hash", base64),
''' the same form as the driver accounts.
''' </summary>
Public Class ClientAccount
    Public Property id As Integer
    Public Property username As String = ""
    Public Property email As String = ""
    Public Property nameFirst As String = ""
    Public Property nameMiddle As String = ""
    Public Property nameLast As String = ""
    Public Property nameSuffix As String = ""
    Public Property dateLastLogin As Date?
    Public Property AccessSuspended As Boolean
    Public Property CAMSLoginID As Long
    Public Property primaryContractId As Integer
    ''' <summary>
    ''' ContractIds and PermissionIds are what _SaveMaps writes; Permissions holds names and is only
    ''' read, so changing it stores nothing.
    ''' </summary>
    Public Property ContractIds As New List(Of Integer)
    Public Property PermissionIds As New List(Of Integer)
    Public Property Permissions As New List(Of String)

    ''' <summary>
    ''' Kept in salt:hash form and set only by _Load and ChangePassword; no public member returns
    ''' it.
    ''' </summary>
    Private _passwordHash As String

    Public ReadOnly Property nameFull As String
        Get
            ' Null or empty parts are skipped, e.g. first "Ann", middle "", last "Lee" gives "Ann
            ' Lee" with a single space.
            Return String.Join(" ", {nameFirst, nameMiddle, nameLast, nameSuffix}.Where(Function(part) Not String.IsNullOrEmpty(part)))
        End Get
    End Property

    Public Sub New()
    End Sub

    ''' <summary>Loads an account; an unknown id throws IndexOutOfRangeException.</summary>
    Public Sub New(id As Integer)
        If Not _Load("id=@p", id) Then Throw New IndexOutOfRangeException("No client account " & id)
    End Sub

    ''' <summary>Signs in: an unknown user, a wrong password or a suspended account throws ArgumentOutOfRangeException.</summary>
    Public Sub New(username As String, password As String)
        ' OrElse stops at the first failure, so the password is checked only for a loaded,
        ' unsuspended account; all three failures raise the same message.
        If Not _Load("username=@p", If(username, "").Trim) OrElse AccessSuspended OrElse Not _Verify(password, _passwordHash) Then
            Throw New ArgumentOutOfRangeException(NameOf(username), "Invalid username or password.")
        End If
        ' Only the database row gets the new time; the loaded dateLastLogin keeps the previous
        ' sign-in.
        _Execute("UPDATE web_ClientAccount SET dateLastLogin=GETDATE() WHERE id=@id", {"id", id})
    End Sub

    Public Shared Function ListForEmail(email As String) As List(Of ClientAccount)
        Dim ids As New List(Of Integer)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT id FROM web_ClientAccount WHERE email=@email", cn)
                ' The email is trimmed before matching. Several accounts may share it, and each is
                ' then loaded by its own New(id) call with separate connections.
                cmd.Parameters.AddWithValue("email", If(email, "").Trim)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        ids.Add(Conversion.ToInteger(r("id")))
                    End While
                End Using
            End Using
        End Using
        Return ids.Select(Function(accountId) New ClientAccount(accountId)).ToList()
    End Function

    ''' <summary>Every account: id -> "username (first last)".</summary>
    Public Shared Function ListAll() As Dictionary(Of Integer, String)
        Dim list As New Dictionary(Of Integer, String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using r = New SqlCommand("SELECT id, username, nameFirst, nameLast FROM web_ClientAccount ORDER BY username", cn).ExecuteReader()
                While r.Read()
                    ' Each entry reads like "jdoe (John Doe)".
                    list.Add(Conversion.ToInteger(r("id")), Conversion.ToString(r("username")) & " (" & Conversion.ToString(r("nameFirst")) & " " & Conversion.ToString(r("nameLast")) & ")")
                End While
            End Using
        End Using
        Return list
    End Function

    Public Function HasContractAccess(contractId As Integer) As Boolean
        ' Checks only the ids loaded with the account or set since, without querying the database.
        Return ContractIds.Contains(contractId)
    End Function

    Public Sub VerifyContractAccess(contractId As Integer)
        If Not HasContractAccess(contractId) Then Throw New UnauthorizedAccessException("No access to contract " & contractId)
    End Sub

    ''' <summary>Access to the contract itself or to an agency (ContractAgencyMap) of one of the client's contracts.</summary>
    Public Sub VerifyContractOrAgencyAccess(contractId As Integer)
        If HasContractAccess(contractId) Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' Counts links in which the given id is an agency of one of this client's contracts; a
            ' single match grants access.
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM ContractAgencyMap ca
                    INNER JOIN web_ClientContractsMap cc ON cc.contractId=ca.contractId
                    WHERE cc.clientId=@clientId AND ca.agencyId=@contractId", cn)
                cmd.Parameters.AddWithValue("clientId", id)
                cmd.Parameters.AddWithValue("contractId", contractId)
                If Conversion.ToInteger(cmd.ExecuteScalar()) > 0 Then Return
            End Using
        End Using
        ' Reached only when neither the contract list nor the agency query grants access.
        Throw New UnauthorizedAccessException("No access to contract " & contractId)
    End Sub

    Public Sub Create()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' The account insert and its map rows commit together; no password is written here, so
            ' ChangePassword has to follow once id is set.
            Using tx = cn.BeginTransaction()
                Using cmd As New SqlCommand("INSERT INTO web_ClientAccount (username, email, nameFirst, nameMiddle, nameLast, nameSuffix, AccessSuspended, CAMSLoginID, primaryContractId)
                        VALUES (@username, @email, @nameFirst, @nameMiddle, @nameLast, @nameSuffix, @suspended, @camsLogin, @primary); SELECT CAST(SCOPE_IDENTITY() AS int)", cn, tx)
                    _AddFields(cmd)
                    ' SCOPE_IDENTITY gives the new row's id, which _SaveMaps then uses for the map
                    ' rows.
                    id = Conversion.ToInteger(cmd.ExecuteScalar())
                End Using
                _SaveMaps(cn, tx)
                tx.Commit()
            End Using
        End Using
    End Sub

    Public Sub Save()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using tx = cn.BeginTransaction()
                Using cmd As New SqlCommand("UPDATE web_ClientAccount SET username=@username, email=@email, nameFirst=@nameFirst, nameMiddle=@nameMiddle,
                        nameLast=@nameLast, nameSuffix=@nameSuffix, AccessSuspended=@suspended, CAMSLoginID=@camsLogin, primaryContractId=@primary
                        WHERE id=@id", cn, tx)
                    _AddFields(cmd)
                    cmd.Parameters.AddWithValue("id", id)
                    cmd.ExecuteNonQuery()
                End Using
                ' The maps are rewritten in full, so entries removed from the lists disappear from
                ' the tables.
                _SaveMaps(cn, tx)
                tx.Commit()
            End Using
        End Using
    End Sub

    Public Sub Delete()
        ' Map rows are deleted before the account row, in one batch bound to the same @id.
        _Execute("DELETE FROM web_ClientContractsMap WHERE clientId=@id; DELETE FROM web_ClientPermsMap WHERE clientId=@id; DELETE FROM web_ClientAccount WHERE id=@id", {"id", id})
    End Sub

    Public Sub ChangePassword(password As String)
        ' The update finds the row by id, so an unsaved account has no row to change.
        If id = 0 Then Throw New InvalidOperationException("The account must be saved before its password is set.")
        ' An upper bound of 15 gives 16 random bytes of salt for each password.
        Dim salt(15) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(salt)
        End Using
        ' The 10000 iterations and the 32-byte key must match _Verify, or stored hashes stop
        ' verifying.
        Using kdf As New Rfc2898DeriveBytes(password, salt, 10000)
            _passwordHash = Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(kdf.GetBytes(32))
        End Using
        ' Stored as base64 salt, a colon and the base64 key, i.e. 24 + 1 + 44 = 69 characters.
        _Execute("UPDATE web_ClientAccount SET password=@p WHERE id=@id", {"p", _passwordHash}, {"id", id})
    End Sub

    Private Shared Function _Verify(password As String, stored As String) As Boolean
        ' A null stored value becomes "", which splits into one part and returns False.
        Dim parts = If(stored, "").Split(":"c)
        If parts.Length <> 2 OrElse password Is Nothing Then Return False
        ' The salt is decoded from the first part, and the freshly derived key is re-encoded and
        ' compared as text with the second part.
        Using kdf As New Rfc2898DeriveBytes(password, Convert.FromBase64String(parts(0)), 10000)
            Return Convert.ToBase64String(kdf.GetBytes(32)) = parts(1)
        End Using
    End Function

    Private Function _Load(where As String, value As Object) As Boolean
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' where is concatenated into the SQL and must use the parameter @p, as both
            ' constructors' conditions do.
            Using cmd As New SqlCommand("SELECT id, username, password, email, nameFirst, nameMiddle, nameLast, nameSuffix, dateLastLogin,
                    AccessSuspended, CAMSLoginID, primaryContractId FROM web_ClientAccount WHERE " & where, cn)
                cmd.Parameters.AddWithValue("p", value)
                Using r = cmd.ExecuteReader()
                    ' When no row is found it returns False before any field or list is touched.
                    If Not r.Read() Then Return False
                    id = Conversion.ToInteger(r("id"))
                    username = Conversion.ToString(r("username"))
                    _passwordHash = Conversion.ToString(r("password"))
                    email = Conversion.ToString(r("email"))
                    nameFirst = Conversion.ToString(r("nameFirst"))
                    nameMiddle = Conversion.ToString(r("nameMiddle"))
                    nameLast = Conversion.ToString(r("nameLast"))
                    nameSuffix = Conversion.ToString(r("nameSuffix"))
                    dateLastLogin = Conversion.ToNullableDate(r("dateLastLogin"))
                    AccessSuspended = Conversion.ToBoolean(r("AccessSuspended"))
                    CAMSLoginID = Conversion.ToInteger(r("CAMSLoginID"))
                    primaryContractId = Conversion.ToInteger(r("primaryContractId"))
                End Using
            End Using
            ' The lists are read after the account reader is disposed, because each _List opens
            ' its own reader on this connection.
            ContractIds = _List(cn, "SELECT contractId FROM web_ClientContractsMap WHERE clientId=@id ORDER BY contractId").Select(Function(v) Conversion.ToInteger(v)).ToList()
            PermissionIds = _List(cn, "SELECT permId FROM web_ClientPermsMap WHERE clientId=@id").Select(Function(v) Conversion.ToInteger(v)).ToList()
            Permissions = _List(cn, "SELECT p.name FROM web_ClientPermsMap m INNER JOIN web_ClientPerms p ON p.id=m.permId WHERE m.clientId=@id").Select(Function(v) Conversion.ToString(v)).ToList()
        End Using
        Return True
    End Function

    Private Function _List(cn As SqlConnection, sql As String) As List(Of Object)
        Dim values As New List(Of Object)
        Using cmd As New SqlCommand(sql, cn)
            ' Binds @id from the field, so _Load must set id before these queries run.
            cmd.Parameters.AddWithValue("id", id)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    values.Add(r(0))
                End While
            End Using
        End Using
        Return values
    End Function

    Private Sub _AddFields(cmd As SqlCommand)
        cmd.Parameters.AddWithValue("username", If(username, ""))
        cmd.Parameters.AddWithValue("email", If(email, ""))
        cmd.Parameters.AddWithValue("nameFirst", If(nameFirst, ""))
        cmd.Parameters.AddWithValue("nameMiddle", If(nameMiddle, ""))
        cmd.Parameters.AddWithValue("nameLast", If(nameLast, ""))
        cmd.Parameters.AddWithValue("nameSuffix", If(nameSuffix, ""))
        cmd.Parameters.AddWithValue("suspended", AccessSuspended)
        cmd.Parameters.AddWithValue("camsLogin", CAMSLoginID)
        cmd.Parameters.AddWithValue("primary", primaryContractId)
    End Sub

    Private Sub _SaveMaps(cn As SqlConnection, tx As SqlTransaction)
        ' Both maps are cleared first, then one row is inserted per list entry, repeats included.
        Using cmd As New SqlCommand("DELETE FROM web_ClientContractsMap WHERE clientId=@id; DELETE FROM web_ClientPermsMap WHERE clientId=@id", cn, tx)
            cmd.Parameters.AddWithValue("id", id)
            cmd.ExecuteNonQuery()
        End Using
        For Each contractId In ContractIds
            Using cmd As New SqlCommand("INSERT INTO web_ClientContractsMap (clientId, contractId) VALUES (@id, @value)", cn, tx)
                cmd.Parameters.AddWithValue("id", id)
                cmd.Parameters.AddWithValue("value", contractId)
                cmd.ExecuteNonQuery()
            End Using
        Next
        For Each permId In PermissionIds
            Using cmd As New SqlCommand("INSERT INTO web_ClientPermsMap (clientId, permId) VALUES (@id, @value)", cn, tx)
                cmd.Parameters.AddWithValue("id", id)
                cmd.Parameters.AddWithValue("value", permId)
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Each parameter is a {name, value} pair, e.g. {"id", 5}; the command runs on its own
    ''' connection outside any transaction.
    ''' </summary>
    Private Shared Sub _Execute(sql As String, ParamArray parameters As Object()())
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For Each p In parameters
                    cmd.Parameters.AddWithValue(CStr(p(0)), p(1))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
