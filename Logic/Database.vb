Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' Connection strings and the encryption key, read from the hosting program's config
''' (connectionStrings or appSettings: ConnectionString, CSLive, CSTest, EncryptionKey, EncryptionLive).
''' Without config every string points at the SQL Server stand-in on this machine.
''' </summary>
Public Module Database
    Private Const DefaultConnectionString As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet;Enlist=false"
    Private Const DefaultEncryptionKey As String = "OBDAVIO-local-key"

    Private _connectionString As String = Nothing

    ''' <summary>True when the test database is in use; ConnectionString then defaults to CSTest.</summary>
    Public Property IsTestDB As Boolean = False

    ''' <summary>The main database. Set by the web parts at start; otherwise from config.</summary>
    Public Property ConnectionString As String
        Get
            If _connectionString IsNot Nothing Then Return _connectionString
            Dim configured = _ReadSetting("ConnectionString")
            If configured IsNot Nothing Then Return configured
            Return If(IsTestDB, CSTest, CSLive)
        End Get
        Set(value As String)
            _connectionString = value
        End Set
    End Property

    Public ReadOnly Property CSLive As String
        Get
            Return If(_ReadSetting("CSLive"), DefaultConnectionString)
        End Get
    End Property

    Public ReadOnly Property CSTest As String
        Get
            Return If(_ReadSetting("CSTest"), DefaultConnectionString)
        End Get
    End Property

    Public ReadOnly Property EncryptionKey As String
        Get
            Return If(_ReadSetting("EncryptionKey"), DefaultEncryptionKey)
        End Get
    End Property

    ''' <summary>Whether SSN/DL numbers are read from their encrypted columns.</summary>
    Public ReadOnly Property EncryptionLive As Boolean
        Get
            Dim value = _ReadSetting("EncryptionLive")
            Return value Is Nothing OrElse Conversion.ToBoolean(value)
        End Get
    End Property

    ''' <summary>
    ''' The document store for a category: "Driver" documents live in OBDAVIODocumentsDriver,
    ''' every other category in OBDAVIODocumentsOther, on the server of ConnectionString.
    ''' </summary>
    Public Function DocumentMannagerConnectionString(category As Object) As String
        Dim configured = _ReadSetting("Documents" & Conversion.ToString(category).Replace(" ", ""))
        If configured IsNot Nothing Then Return configured
        Dim builder As New SqlConnectionStringBuilder(ConnectionString)
        builder.InitialCatalog = If(String.Equals(Conversion.ToString(category).Trim, "Driver", StringComparison.OrdinalIgnoreCase),
                                    "OBDAVIODocumentsDriver", "OBDAVIODocumentsOther")
        Return builder.ConnectionString
    End Function

    Private Function _ReadSetting(name As String) As String
        Try
            Dim cs = ConfigurationManager.ConnectionStrings(name)
            If cs IsNot Nothing AndAlso Not String.IsNullOrEmpty(cs.ConnectionString) Then Return cs.ConnectionString
            Dim value = ConfigurationManager.AppSettings(name)
            If Not String.IsNullOrEmpty(value) Then Return value
        Catch ex As ConfigurationErrorsException
        End Try
        Return Nothing
    End Function
End Module
