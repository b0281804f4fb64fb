' Loads, creates and updates driver portal accounts in web_DriverAccount, joining the Driver table
' to expose the linked driver and that driver's contract. The constructors choose how to load: by
' id, by e-mail, or as a sign-in that checks the password against the stored salted hash and then
' stamps dateLastLogin. Create writes the account in one transaction after checking that the
' e-mail is new and, optionally, matching a license to a driver of a contract, whom it then links.
' Save calls Create while id is 0 and updates the row otherwise. The insert leaves the password
' column unwritten, so ChangePassword is called once the account has an id.
Imports System.Security.Cryptography

''' <summary>
''' A driver's sign-in account for the driver portal (table web_DriverAccount). The CAMS driver record it belongs to
''' points back at it through Driver.DriverAccountID.
''' </summary>
Public Class DriverAccount
    ''' <summary>
    ''' 0 until the account is stored; Save uses it to choose between insert and update, and
    ''' ChangePassword refuses to run while it is 0.
    ''' </summary>
    Public Property id As Integer
    Public Property email As String = ""
    Public Property phone As String = ""
    Public Property nameFirst As String = ""
    Public Property nameMiddle As String = ""
    Public Property nameLast As String = ""
    Public Property nameSuffix As String = ""
    Public Property namePreferredFirst As String = ""
    ''' <summary>
    ''' Nothing while the stored column is null, which is the case until the first sign-in through
    ''' the password constructor.
    ''' </summary>
    Public Property dateLastLogin As Date?

    ''' <summary>The CAMS driver (Driver.ID) linked to this account, 0 when none.</summary>
    Public Property DriverID As Integer
    ''' <summary>
    ''' The linked driver's ContractID, or 0 when no driver is linked, because of the ISNULL in
    ''' SelectSql.
    ''' </summary>
    Public Property DriverContractID As Integer

    ''' <summary>When set, Create links the account to the driver of this contract with this license.</summary>
    Public Property LicenseForVerification As String
    Public Property LicenseStateForVerification As String
    ''' <summary>
    ''' Create checks the license only when this is above 0; otherwise LicenseForVerification and
    ''' LicenseStateForVerification are ignored and no driver is linked.
    ''' </summary>
    Public Property ContractIDForVerification As Integer

    Public ReadOnly Property nameFull As String
        Get
            ' Joins only the non-blank parts with single spaces, so "Ann", "", "Lee", "" gives
            ' "Ann Lee"; namePreferredFirst is not part of it.
            Return String.Join(" ", {nameFirst, nameMiddle, nameLast, nameSuffix}.Where(Function(s) Not String.IsNullOrWhiteSpace(s)))
        End Get
    End Property

    Private Const SelectSql As String = "SELECT a.id, a.email, a.phone, a.nameFirst, a.nameMiddle, a.nameLast, a.nameSuffix, a.namePreferredFirst, a.dateLastLogin, a.password, ISNULL(d.ID,0) AS DriverID, ISNULL(d.ContractID,0) AS DriverContractID FROM web_DriverAccount a LEFT JOIN Driver d ON d.DriverAccountID = a.id "

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        If Not _Load("WHERE a.id = @p", id) Then Throw New ArgumentOutOfRangeException(NameOf(id), "Driver account not found.")
    End Sub

    ''' <summary>Signs in: throws ArgumentOutOfRangeException for an unknown e-mail or a wrong password.</summary>
    Public Sub New(email As String, password As String)
        ' OrElse skips _Verify when no account loaded; an unknown e-mail and a wrong password
        ' raise the same exception and message.
        If Not _Load("WHERE a.email = @p", email) OrElse Not _Verify(password, _passwordHash) Then
            Throw New ArgumentOutOfRangeException(NameOf(email), "Invalid e-mail or password.")
        End If
        ' The same local time is kept on the object and written to the row.
        dateLastLogin = Date.Now
        _Execute("UPDATE web_DriverAccount SET dateLastLogin = @d WHERE id = @id", {"d", dateLastLogin}, {"id", id})
    End Sub

    Public Sub New(email As String)
        ' The True only selects the load-by-e-mail overload instead of the sign-in one.
        Me.New(email, True)
    End Sub

    ''' <summary>Loads by e-mail; throws ArgumentOutOfRangeException when no account has it.</summary>
    Public Sub New(email As String, byEmail As Boolean)
        ' The byEmail value is not read; it only gives this overload a signature distinct from
        ' sign-in.
        If Not _Load("WHERE a.email = @p", email) Then Throw New ArgumentOutOfRangeException(NameOf(email), "Driver account not found.")
    End Sub

    ''' <summary>
    ''' The stored "salt:hash" text. _Load and ChangePassword set it, and only _Verify reads it; no
    ''' property exposes it.
    ''' </summary>
    Private _passwordHash As String

    Private Function _Load(where As String, value As Object) As Boolean
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(SelectSql & where, cn)
                cmd.Parameters.AddWithValue("p", value)
                Using r = cmd.ExecuteReader()
                    If Not r.Read() Then Return False
                    id = Convert.ToInt32(r("id"))
                    email = Conversion.ToString(r("email"))
                    phone = Conversion.ToString(r("phone"))
                    nameFirst = Conversion.ToString(r("nameFirst"))
                    nameMiddle = Conversion.ToString(r("nameMiddle"))
                    nameLast = Conversion.ToString(r("nameLast"))
                    nameSuffix = Conversion.ToString(r("nameSuffix"))
                    namePreferredFirst = Conversion.ToString(r("namePreferredFirst"))
                    ' A null column becomes Nothing instead of the date default.
                    dateLastLogin = If(IsDBNull(r("dateLastLogin")), CType(Nothing, Date?), CDate(r("dateLastLogin")))
                    _passwordHash = Conversion.ToString(r("password"))
                    DriverID = Convert.ToInt32(r("DriverID"))
                    DriverContractID = Convert.ToInt32(r("DriverContractID"))
                    Return True
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Adds the account. Throws InvalidOperationException "The user already exists." for a known e-mail, and
    ''' "License Number and/or State not found." when a license to verify matches no driver of the contract.
    ''' </summary>
    Public Sub Create()
        ' A single transaction covers the duplicate check, driver lookup, insert and link; any
        ' exception before Commit disposes the uncommitted transaction, which rolls it back, so
        ' nothing is written.
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using tx = cn.BeginTransaction()
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM web_DriverAccount WHERE email = @email", cn, tx)
                cmd.Parameters.AddWithValue("email", email)
                If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then Throw New InvalidOperationException("The user already exists.")

                Dim driver As Integer = 0
                If ContractIDForVerification > 0 Then
                    cmd = New SqlCommand("SELECT ID FROM Driver WHERE ContractID = @c AND DLNumber = @n AND DLState = @s", cn, tx)
                    cmd.Parameters.AddWithValue("c", ContractIDForVerification)
                    cmd.Parameters.AddWithValue("n", Conversion.ToString(LicenseForVerification))
                    cmd.Parameters.AddWithValue("s", Conversion.ToString(LicenseStateForVerification))
                    ' A result of 0 is taken to mean that no driver of that contract has this
                    ' license number and state.
                    driver = Conversion.ToInteger(cmd.ExecuteScalar())
                    If driver = 0 Then Throw New InvalidOperationException("License Number and/or State not found.")
                End If

                ' The password is not part of the insert. SCOPE_IDENTITY in the same batch returns
                ' the id generated by this insert.
                cmd = New SqlCommand("INSERT INTO web_DriverAccount (email, phone, nameFirst, nameMiddle, nameLast, nameSuffix, namePreferredFirst) VALUES (@email, @phone, @f, @m, @l, @s, @pf); SELECT CAST(SCOPE_IDENTITY() AS int);", cn, tx)
                cmd.Parameters.AddWithValue("email", email)
                cmd.Parameters.AddWithValue("phone", Conversion.ToString(phone))
                cmd.Parameters.AddWithValue("f", Conversion.ToString(nameFirst))
                cmd.Parameters.AddWithValue("m", Conversion.ToString(nameMiddle))
                cmd.Parameters.AddWithValue("l", Conversion.ToString(nameLast))
                cmd.Parameters.AddWithValue("s", Conversion.ToString(nameSuffix))
                cmd.Parameters.AddWithValue("pf", Conversion.ToString(namePreferredFirst))
                id = Convert.ToInt32(cmd.ExecuteScalar())

                ' Linking sets Driver.DriverAccountID, so later loads find the driver through the
                ' join; DriverID and DriverContractID are set to the values such a load would
                ' return.
                If driver > 0 Then
                    cmd = New SqlCommand("UPDATE Driver SET DriverAccountID = @a WHERE ID = @d", cn, tx)
                    cmd.Parameters.AddWithValue("a", id)
                    cmd.Parameters.AddWithValue("d", driver)
                    cmd.ExecuteNonQuery()
                    DriverID = driver
                    DriverContractID = ContractIDForVerification
                End If
                tx.Commit()
            End Using
        End Using
    End Sub

    Public Sub Save()
        ' A new account goes through Create, which can throw for a known e-mail or an unmatched
        ' license.
        If id = 0 Then
            Create()
            Return
        End If
        ' The e-mail is not part of the update; only the phone and name columns change.
        _Execute("UPDATE web_DriverAccount SET phone=@phone, nameFirst=@f, nameMiddle=@m, nameLast=@l, nameSuffix=@s, namePreferredFirst=@pf WHERE id=@id",
                 {"phone", Conversion.ToString(phone)}, {"f", Conversion.ToString(nameFirst)}, {"m", Conversion.ToString(nameMiddle)},
                 {"l", Conversion.ToString(nameLast)}, {"s", Conversion.ToString(nameSuffix)}, {"pf", Conversion.ToString(namePreferredFirst)}, {"id", id})
    End Sub

    ''' <summary>Stores a salted PBKDF2 hash of the password ("salt:hash", both base64).</summary>
    Public Sub ChangePassword(password As String)
        ' The update matches by id, so an account without one has no row to take the hash.
        If id = 0 Then Throw New InvalidOperationException("The account must be saved before its password is set.")
        _passwordHash = HashPassword(password)
        _Execute("UPDATE web_DriverAccount SET password=@p WHERE id=@id", {"p", _passwordHash}, {"id", id})
    End Sub

    ''' <summary>
    ''' Draws a 16-byte random salt and derives 32 bytes with PBKDF2 (Rfc2898DeriveBytes, 10000
    ''' iterations). In base64 these are 24 and 44 characters, so the result is 69 characters: salt,
    ''' colon, key.
    ''' </summary>
    Public Shared Function HashPassword(password As String) As String
        Dim salt(15) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(salt)
        End Using
        Using kdf As New Rfc2898DeriveBytes(password, salt, 10000)
            Return Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(kdf.GetBytes(32))
        End Using
    End Function

    Private Shared Function _Verify(password As String, stored As String) As Boolean
        ' Base64 never contains a colon, so a value made by HashPassword splits into exactly two
        ' parts; a null or other stored value fails instead of throwing.
        Dim parts = If(stored, "").Split(":"c)
        If parts.Length <> 2 OrElse password Is Nothing Then Return False
        ' Derives again with the stored salt, the same 10000 iterations and 32 bytes; these must
        ' stay equal to HashPassword's, or no stored password will verify.
        Using kdf As New Rfc2898DeriveBytes(password, Convert.FromBase64String(parts(0)), 10000)
            Return Convert.ToBase64String(kdf.GetBytes(32)) = parts(1)
        End Using
    End Function

    ''' <summary>Every account: id -> e-mail.</summary>
    Public Shared Function ListAll() As Dictionary(Of Integer, String)
        ' Keyed by account id; the query sorts the rows by e-mail before they are added.
        Dim list As New Dictionary(Of Integer, String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using r = New SqlCommand("SELECT id, email FROM web_DriverAccount ORDER BY email", cn).ExecuteReader()
                While r.Read()
                    list.Add(Convert.ToInt32(r("id")), Conversion.ToString(r("email")))
                End While
            End Using
        End Using
        Return list
    End Function

    ''' <summary>
    ''' Each value is a pair {name, value}, and a Nothing value is sent as DBNull. It opens its own
    ''' connection and runs outside any transaction.
    ''' </summary>
    Private Shared Sub _Execute(sql As String, ParamArray values()() As Object)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For Each v In values
                    cmd.Parameters.AddWithValue(CStr(v(0)), If(v(1), DBNull.Value))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
