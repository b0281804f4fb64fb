' Moves a driver from an agency contract to the contract named in the query string, inside one SQL
' transaction. Page_Load reads the three ids into properties and checks contract access and the
' "View Qualified Drivers" permission. _VerifyAccess then confirms the agency is mapped to the
' contract and the driver belongs to that agency. Next, _MoveDriver repoints the driver's rows and
' logs the edits. When the driver has a web application, it also puts that application into
' transfer pending, records the move and queues an email. Both helpers read the properties and
' share one connection and transaction, which is committed only after both return.
Imports System.Data.SqlClient
Imports System.Web
Imports Logic

Public Class GetDriver
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Replaces the base Master with the typed DashboardMaster; Master.Master then reaches the
    ''' outer master page that exposes CurrentClient.
    ''' </summary>
    Public ReadOnly Property Master As DashboardMaster
        Get
            Return CType(MyBase.Master, DashboardMaster)
        End Get
    End Property

    Public Property contractId As Integer
    Public Property agencyId As Integer
    Public Property driverId As Integer

    Protected Sub Page_Load() Handles Me.Load
        contractId = Logic.Conversion.ToInteger(Request.Params("contractId"))
        agencyId = Logic.Conversion.ToInteger(Request.Params("agencyId"))
        driverId = Logic.Conversion.ToInteger(Request.Params("driverId"))
        Try
            Master.Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions = Master.Master.CurrentClient.Permissions
            If Not permissions.Contains("View Qualified Drivers") Then
                Throw New HttpException(403, "Forbidden")
            End If

            Using connection As New SqlConnection(Database.ConnectionString)
                connection.Open()
                ' If any step throws, the transaction is disposed without Commit, and disposing an
                ' uncommitted SqlTransaction rolls it back.
                Using transaction As SqlTransaction = connection.BeginTransaction()
                    _VerifyAccess(connection, transaction)
                    _MoveDriver(connection, transaction)

                    transaction.Commit()
                End Using
            End Using
            Response.Redirect("Recruiting.aspx?cid=" & contractId)
        Catch exTAE As Threading.ThreadAbortException
            ' Response.Redirect ends the request with a ThreadAbortException; rethrowing it keeps
            ' the redirect from being logged and turned into an error page.
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub _MoveDriver(connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand("", connection, transaction)
        command.Parameters.AddWithValue("driverId", driverId)
        ' The agency id is stored as the driver's current ContractID (_VerifyAccess checks
        ' Driver.ContractID=@agencyId), so it is the old value.
        command.Parameters.AddWithValue("oldContractId", agencyId)
        command.Parameters.AddWithValue("newContractId", contractId)
        command.Parameters.AddWithValue("modifiedBy", "[Web: " & Master.Master.CurrentClient.username & "]")

        command.CommandText = "
            UPDATE DriverNote SET ServiceContractID=@newContractId WHERE DriverID=@driverId;
            UPDATE Training SET ContractID=@newContractId WHERE DriverID=@driverId;
            INSERT INTO EditLog (EditDate,EditBy,Item,FieldName,ItemId,OldValue,NewValue)
                VALUES (GETDATE(),@modifiedBy,'Driver','ContractID',@driverId,@oldContractId,@newContractId);
            UPDATE Driver SET ContractID=@newContractId WHERE id=@driverId;"
        command.ExecuteNonQuery()

        'sns-809: Transfer pending with both agencies
        command.CommandText = "SELECT WebAppId FROM Driver WHERE id=@driverId"
        ' A NULL WebAppId yields no value, and all of the application steps below are skipped.
        Dim appId As Integer? = Logic.Conversion.ToNullableInteger(command.ExecuteScalar)

        If appId.HasValue Then
            ' The parameter is added only here, and the second HasValue block below relies on it
            ' still being on the command.
            command.Parameters.AddWithValue("appId", appId.Value)
            command.CommandText = "UPDATE web_DriverApplication SET clientId=@newContractId WHERE id=@appId;
                INSERT INTO EditLog (EditDate,EditBy,Item,FieldName,ItemId,OldValue,NewValue)
                    VALUES (GETDATE(),@modifiedBy,'WebApp','clientId',@appId,@oldContractId,@newContractId);"
            command.ExecuteNonQuery()
        End If


        If appId.HasValue Then

            'Move Driver: Insert new record in web_DriverMoveApplication
            command.CommandText = "INSERT INTO web_DriverMoveApplication (appId,driverId,previousStatus,previousContractId,transferStartDate)
                    SELECT @appId,@driverId,status,@oldContractId,GETDATE() FROM web_DriverApplication WHERE id=@appId;
                SELECT @@IDENTITY;"
            Dim moveDriverWebAppId = CInt(command.ExecuteScalar)

            'set status to 'transfer pending' (bring back to  transfer requests tab)
            command.CommandText = "INSERT INTO EditLog (EditDate,EditBy,Item,FieldName,ItemId,OldValue,NewValue)
                    SELECT GETDATE(),@modifiedBy,'WebApp','status',@appId,status,'transfer pending'
                    FROM web_DriverApplication WHERE id=@appId;
                UPDATE web_DriverApplication SET status='transfer pending' WHERE id=@appId;"
            command.ExecuteNonQuery()

            Dim driversEmail As String = ""
            Dim driversFullName As String = ""

            command.CommandText = "SELECT acct.email, acct.nameFirst,acct.nameMiddle,acct.nameLast,acct.nameSuffix
                FROM web_DriverApplication app LEFT JOIN web_DriverAccount acct ON acct.id=app.driverAccountId
                WHERE app.id = @appId"
            ' The reader must be closed before the command is reused; with the LEFT JOIN and no
            ' account, the email stays empty.
            Using reader As SqlDataReader = command.ExecuteReader()
                reader.Read()
                If Not IsDBNull(reader(0)) Then driversEmail = CStr(reader(0))

                ' Builds "Last, First Middle Suffix" and trims the trailing space, e.g. "Doe",
                ' "Jane", "A" and an empty suffix give "Doe, Jane A".
                driversFullName = RTrim(reader(3) & ", " & reader(1) & " " & reader(2) & " " & reader(4))
            End Using

            command.CommandText = "SELECT c.Name FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID WHERE sc.ID=@oldContractId"
            Dim oldClientName As String = CStr(command.ExecuteScalar())
            command.CommandText = "SELECT c.Name FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID WHERE sc.ID=@newContractId"
            Dim newClientName As String = CStr(command.ExecuteScalar())

            Dim settings = CompanySettings.LoadCached()

            Dim emailFromId As Integer = settings.emailReassignDriverFromId
            Dim emailSubject As String = settings.emailReassignDriverSubject
            Dim emailBody As String = settings.emailReassignDriverBody

            ' Template placeholders are written #KEY#, e.g. #DRIVERNAME# becomes "Doe, Jane A",
            ' and #LINK# points at the transfer page for the new move id.
            Dim replacements As New Dictionary(Of String, String) From
            {
                {"OLD_CUSTOMERNAME", oldClientName},
                {"NEW_CUSTOMERNAME", newClientName},
                {"DRIVERNAME", driversFullName},
                {"LINK", settings.WebAppBaseUrl & "transfer/TransferApplication.aspx?xferId=" & moveDriverWebAppId}
            }


            For Each replacement In replacements
                Dim placeholder As String = "#" & replacement.Key & "#"
                Dim replaceValue As String = replacement.Value

                emailBody = emailBody.Replace(placeholder, replaceValue)
            Next

            ' Every apostrophe in the finished body is removed, including those in substituted
            ' names, e.g. "O'Neil" becomes "ONeil".
            emailBody = emailBody.Replace("'", "")


            Dim email As New AutomationServer_EmailsSent With
            {
                .EmailFromId = emailFromId,
                .EmailTo = driversEmail,
                .EmailSubject = emailSubject,
                .EmailBody = emailBody
            }
            ' The email row is created through the same connection and transaction as the move.
            email.Create(connection, transaction)

        End If

    End Sub


    ''' <summary>
    ''' Both lookups throw a 403 when they find no rows, which stops the request before _MoveDriver
    ''' runs.
    ''' </summary>
    Private Sub _VerifyAccess(connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand("", connection, transaction)
        command.Parameters.AddWithValue("contractId", contractId)
        command.Parameters.AddWithValue("agencyId", agencyId)
        command.Parameters.AddWithValue("driverId", driverId)

        command.CommandText = "SELECT COUNT(*) FROM ContractAgencyMap WHERE contractId=@contractId AND agencyId=@agencyId"
        Dim count As Integer = CInt(command.ExecuteScalar)
        If count = 0 Then
            Throw New HttpException(403, "Forbidden")
        End If

        command.CommandText = "SELECT COUNT(*) FROM Driver WHERE ContractID=@agencyId AND ID=@driverId"
        count = CInt(command.ExecuteScalar)
        If count = 0 Then
            Throw New HttpException(403, "Forbidden")
        End If
    End Sub
End Class
