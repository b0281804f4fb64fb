' Finds vehicle service items on active contracts whose next service date falls between StartDate
' and EndDate and that have no row in VehicleMaintenanceEmailLog, creates a templated email record
' for the contract's client staff, and logs each item so later passes skip it. GetSyncDelay runs
' the same count query to decide whether to run again at once or wait. Run reads the items on one
' connection and writes log rows on a second one. For each item it calls GetClientEmail for
' recipients and SendEmail to fill the company template. Items are logged even when no email was
' created, with email ID 0.
Imports System.Data.SqlClient
Imports ReportingClass
Imports Logic.DataFunctions
Imports Logic.EmailSender
Imports System.Net.Mail

Public Class SendVehicleMaintenanceEmails
    Inherits ServiceBase
    Public CAMSReportingSetup As SetupClass

    ''' <summary>
    ''' Lower bound of the window. Both queries map a null nextServiceDate to 1/1/2000, which falls
    ''' before this bound, so undated items are never selected.
    ''' </summary>
    Dim StartDate As DateTime = "2/8/2024"
    ''' <summary>
    ''' Evaluated once when the instance is built, so the upper bound does not move between runs: an
    ''' instance created on day D keeps D plus 30 days for its whole life.
    ''' </summary>
    Dim EndDate As DateTime = DateAdd(DateInterval.Day, 30, Now)

    Public Overrides Sub Initialize()
        Dim company = Logic.CompanySettings.LoadCached()
        ' TrimEnd strips trailing dashes and spaces from the zip, so a stored "12345-" prints as
        ' "12345".
        CAMSReportingSetup = New SetupClass(Logic.Database.ConnectionString, company.name, company.address1, company.city & ", " & company.state & " " & company.zip.TrimEnd("-"c, " "c), company.phone)

    End Sub
    ''' <summary>
    ''' Returns 0 when unlogged items are pending so the next pass can follow at once, 1800 when
    ''' there are none, and 600 when the count query throws, since the exception is swallowed.
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        Try
            'Only delay if no records found
            Using connection As New SqlConnection(My.Settings.ConnectionString)
                connection.Open()

                ' The filter matches Run's item query, so a count above zero means Run has work.
                ' The LEFT JOIN to the log combined with "log ID IS NULL" keeps only items never
                ' logged, and requiring an Active contract drops items whose vehicle or contract
                ' is missing.
                Dim query = "SELECT COUNT(VehicleServiceItems.ID)
                    FROM VehicleServiceItems LEFT JOIN Vehicle ON VehicleServiceItems.vehicleId=Vehicle.ID
                    LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    LEFT JOIN VehicleMaintenanceEmailLog ON VehicleServiceItems.ID=VehicleMaintenanceEmailLog.VehicleServiceItemsID
                    WHERE ISNULL(VehicleServiceItems.nextServiceDate,'1/1/2000') BETWEEN @SD AND @ED
                    AND ServiceContract.Status='Active'
                    AND VehicleMaintenanceEmailLog.ID IS NULL"

                Dim cmd = New SqlCommand(query, connection)
                cmd.Parameters.Add(New SqlParameter("@SD", SqlDbType.DateTime)).Value = StartDate
                cmd.Parameters.Add(New SqlParameter("@ED", SqlDbType.DateTime)).Value = EndDate
                If cmd.ExecuteScalar > 0 Then
                    Return 0
                Else
                    Return 1800
                End If

            End Using
        Catch ex As Exception
        End Try

        ' Reached only when an exception was caught above.
        Return 600
    End Function

    Public Overrides Function Run() As String

        Dim connection As New SqlConnection(Logic.Database.ConnectionString)
        ' A second connection is needed because cmd's open reader holds the first one, and a
        ' SqlConnection cannot run another command while a reader is open on it.
        Dim clientConnection2 As New SqlConnection(Logic.Database.ConnectionString)

        Dim query As String
        Dim updateQuery As String
        Dim cmd As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim rdr As SqlDataReader
        Dim emailID As Long = 0
        Dim emailsSent As Long = 0
        Dim EmailTo = ""

        Try
            connection.Open()
            clientConnection2.Open()

            cmd.Connection = connection
            cmd2.Connection = clientConnection2

            'Get list of vehicle service items to process
            query = "SELECT
                    Customer.Name AS CustomerName,
                    ServiceContract.ID AS ContractID,
                    ISNULL(Vehicle.ID,0) AS VehicleID,
                    Vehicle.Unit AS VehicleUnit,
                    Vehicle.UnitYear AS VehicleYear,
                    Vehicle.Model AS VehicleModel,
                    Vehicle.VIN AS VehicleVIN,
                    Vehicle.Location AS VehicleLocation,
                    VehicleServiceItems.ID AS VehicleServiceItemID,
                    VehicleServiceItems.description,
                    VehicleServiceItems.nextServiceDate
                    FROM VehicleServiceItems LEFT JOIN Vehicle ON VehicleServiceItems.vehicleId=Vehicle.ID
                    LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    LEFT JOIN VehicleMaintenanceEmailLog ON VehicleServiceItems.ID=VehicleMaintenanceEmailLog.VehicleServiceItemsID
                    WHERE ISNULL(VehicleServiceItems.nextServiceDate,'1/1/2000') BETWEEN @SD AND @ED
                    AND ServiceContract.Status='Active'
                    AND VehicleMaintenanceEmailLog.ID IS NULL 
                    ORDER BY Customer.Name, ServiceContract.ID"
            cmd.CommandText = query
            cmd.Parameters.Add(New SqlParameter("@SD", SqlDbType.DateTime)).Value = StartDate
            cmd.Parameters.Add(New SqlParameter("@ED", SqlDbType.DateTime)).Value = EndDate

            'setup update command
            updateQuery = "INSERT INTO VehicleMaintenanceEmailLog (VehicleServiceItemsID,EmailDate,EmailID) VALUES (@VehicleServiceItemsID,GETDATE(),@EmailID);"
            cmd2.CommandText = updateQuery
            ' Parameters are created once with placeholder values, then reassigned for each row
            ' before the insert runs.
            cmd2.Parameters.Add(New SqlParameter("VehicleServiceItemsID", SqlDbType.BigInt)).Value = 0
            cmd2.Parameters.Add(New SqlParameter("EmailID", SqlDbType.BigInt)).Value = 0

            rdr = cmd.ExecuteReader
            While rdr.Read
                'process
                EmailTo = GetClientEmail(CLng(rdr("ContractID")))

                ' An email is attempted only when at least one recipient address came back and the
                ' item has a vehicle (VehicleID is mapped to 0 when null). Otherwise the item is
                ' still logged, with email ID 0.
                If EmailTo <> "" And rdr("VehicleID") > 0 Then
                    emailID = SendEmail(EmailTo, rdr("VehicleServiceItemID"))
                Else
                    emailID = 0
                End If

                'mark as processed
                cmd2.Parameters("VehicleServiceItemsID").Value = rdr("VehicleServiceItemID")
                cmd2.Parameters("EmailID").Value = emailID
                ' Logging the item, whether or not an email was created, removes it from both
                ' queries, so it is never picked up again.
                cmd2.ExecuteNonQuery()
                ' Counts every logged item, including those logged with email ID 0.
                emailsSent += 1
            End While
            rdr.Close()
            Return $"Vehicle Maintenance Emails Sent: {emailsSent}"

        Catch ex As Exception
            ' The error text carries the last email ID so the stopping point can be found. Rows
            ' inserted before the failure stay logged.
            Return ex.ToString & " ID:" & emailID
        Finally
            ' Closing here also releases the connection behind a reader left open by an exception.
            connection.Close()
            clientConnection2.Close()
        End Try

    End Function
    ''' <summary>
    ''' Builds a semicolon-terminated recipient list from staff on the contract who have the
    ''' ENIssueVehicle flag and a non-empty email. Two such rows A and B give "A;B;", and none gives
    ''' "", which Run treats as no recipient.
    ''' </summary>
    Private Function GetClientEmail(ContractID As Long) As String
        Using clientConnection As New SqlConnection(Logic.Database.ConnectionString)
        Dim EmailToList As String = ""

        Dim cmd As New SqlCommand("SELECT Email FROM ClientStaff WHERE ContractID=@ContractID AND ISNULL(ENIssueVehicle,0)=1 AND ISNULL(Email,'')<>''", clientConnection)

        clientConnection.Open()

        cmd.Parameters.AddWithValue("ContractID", ContractID)
        Using rdr As SqlDataReader = cmd.ExecuteReader
            While rdr.Read
                EmailToList += rdr("Email") & ";"
            End While
        End Using

        clientConnection.Close()

        Return EmailToList
        End Using
    End Function
    ''' <summary>
    ''' Returns the ID of the created email record. It returns 0 when the item has no contract, and
    ''' Nothing (which becomes 0 for a Long) when the template has no from-address, so Run logs
    ''' either case with email ID 0.
    ''' </summary>
    Private Function SendEmail(EmailTo As String, VehicleServiceItemsID As Long) As Long
        Dim returnValue As Long = 0
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
        Dim cmd As New SqlCommand

        connection.Open()

        'Get email body from company settings

        Dim cmdTemplate As New SqlCommand("SELECT e.Address,c.emailVehicleMaintenanceSubject,emailVehicleMaintenanceBody,emailVehicleMaintenanceisHTML
            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailVehicleMaintenanceFromId", connection)

        Dim EmailFrom As String
        Dim EmailSubject As String
        Dim EmailBody As String
        Dim emailisHTML As Boolean

        'Get default fields
        Using rdrTemplate As SqlDataReader = cmdTemplate.ExecuteReader()
            ' Only the first Company row is read. A missing row, a null from-address or an empty
            ' from-address ends the method before any email record is built.
            If Not rdrTemplate.Read OrElse IsDBNull(rdrTemplate(0)) OrElse String.IsNullOrEmpty(rdrTemplate(0)) Then Return Nothing
            EmailFrom = rdrTemplate(0)
            EmailSubject = rdrTemplate(1)
            EmailBody = rdrTemplate(2)
            emailisHTML = rdrTemplate(3)
        End Using
        'get the data    
        Dim ContractID As String = ""
        Dim CustomerName As String = ""
        Dim VehicleID As String = ""
        Dim VehicleUnit As String = ""
        Dim VehicleYear As String = ""
        Dim VehicleMake As String = ""
        Dim VehicleModel As String = ""
        Dim VehicleVIN As String = ""
        Dim VehicleLocation As String = ""
        Dim ServiceDescription As String = ""
        Dim NextServiceDate As Date = Now.Date

        ' Reads the single item again by ID, with ISNULL defaults so the template replacements
        ' below receive empty strings rather than DBNull.
        Dim cmdVehicleService As New SqlCommand("SELECT
                    Customer.Name AS CustomerName,
                    ServiceContract.ID AS ContractID,
                    ISNULL(Vehicle.ID,0) AS VehicleID,
                    ISNULL(Vehicle.Unit,'') AS VehicleUnit,
                    ISNULL(Vehicle.UnitYear,'') AS VehicleYear,
                    ISNULL(Vehicle.Make,'') AS VehicleMake,
                    ISNULL(Vehicle.Model,'') AS VehicleModel,
                    ISNULL(Vehicle.VIN,'') AS VehicleVIN,
                    ISNULL(Vehicle.Location,'') AS VehicleLocation,
                    VehicleServiceItems.ID AS VehicleServiceItemID,
                    ISNULL(VehicleServiceItems.description,'') AS description,
                    VehicleServiceItems.nextServiceDate
                    FROM VehicleServiceItems LEFT JOIN Vehicle ON VehicleServiceItems.vehicleId=Vehicle.ID
                    LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    LEFT JOIN VehicleMaintenanceEmailLog ON VehicleServiceItems.ID=VehicleMaintenanceEmailLog.VehicleServiceItemsID
                    WHERE VehicleServiceItems.ID=@ID
                    ORDER BY Customer.Name, ServiceContract.ID", connection)
        cmdVehicleService.Parameters.AddWithValue("ID", VehicleServiceItemsID)

        'Get vehicle service fields
        Using rdr As SqlDataReader = cmdVehicleService.ExecuteReader()
            ' Column 1 is ContractID. An item whose vehicle has no contract yields 0 and no email.
            If rdr.Read AndAlso Not IsDBNull(rdr(1)) Then
                ContractID = rdr("ContractID")
                CustomerName = rdr("CustomerName")
                VehicleID = rdr("VehicleID")
                VehicleUnit = rdr("VehicleUnit")
                VehicleYear = rdr("VehicleYear")
                VehicleMake = rdr("VehicleMake")
                VehicleModel = rdr("VehicleModel")
                VehicleVIN = rdr("VehicleVIN")
                VehicleLocation = rdr("VehicleLocation")
                ServiceDescription = rdr("Description")
                NextServiceDate = rdr("NextServiceDate")
            Else
                Return 0
            End If
        End Using

        ' Collects the item's tasks through VehicleServiceItemTasks, sorted by label. Each task
        ' becomes one "Label - Description" line ending in CRLF, for #SERVICETASK#.
        Dim cmdTasks As New SqlCommand("SELECT ID,ISNULL(label,'') AS Label,ISNULL(description,'') AS Description,ISNULL(daySchedule,0) AS DaySchedule,ISNULL(mileageSchedule,0) AS MileageSchedule
                FROM MaintenanceSchedules
                WHERE ID IN (SELECT ServiceTaskID FROM VehicleServiceItemTasks WHERE ServiceItemID=@ServiceItemID)
                ORDER BY MaintenanceSchedules.label
                ", connection)
        cmdTasks.Parameters.AddWithValue("ServiceItemID", VehicleServiceItemsID)
        Dim ServiceTasks As String = ""

        Using rdrTasks As SqlDataReader = cmdTasks.ExecuteReader()
            While rdrTasks.Read
                ServiceTasks += rdrTasks("Label") & " - " & rdrTasks("Description") & vbCrLf
            End While
        End Using

        ' Each #TOKEN# in the body is swapped for the item's value, and the date is written as
        ' MM/dd/yyyy. Tokens that are absent are left alone, and unknown tokens stay as literal
        ' text.
        EmailBody = EmailBody.Replace("#CONTRACTID#", ContractID) _
                       .Replace("#CUSTOMERNAME#", CustomerName) _
                       .Replace("#VEHICLEID#", VehicleID) _
                       .Replace("#VEHICLEUNIT#", VehicleUnit) _
                       .Replace("#VEHICLEYEAR#", VehicleYear) _
                       .Replace("#VEHICLEMAKE#", VehicleMake) _
                       .Replace("#VEHICLEMODEL#", VehicleModel) _
                       .Replace("#VEHICLEVIN#", VehicleVIN) _
                       .Replace("#VEHICLELOCATION#", VehicleLocation) _
                       .Replace("#SERVICEITEMID#", VehicleServiceItemsID) _
                       .Replace("#DESCRIPTION#", ServiceDescription) _
                       .Replace("#SERVICETASK#", ServiceTasks) _
                       .Replace("#NEXTSERVICEDATE#", Format(NextServiceDate, "MM/dd/yyyy"))


        ' The subject takes the same tokens as the body except #SERVICETASK#, so a subject
        ' containing that token keeps it verbatim.
        EmailSubject = EmailSubject.Replace("#CONTRACTID#", ContractID) _
                       .Replace("#CUSTOMERNAME#", CustomerName) _
                       .Replace("#VEHICLEID#", VehicleID) _
                       .Replace("#VEHICLEUNIT#", VehicleUnit) _
                       .Replace("#VEHICLEYEAR#", VehicleYear) _
                       .Replace("#VEHICLEMAKE#", VehicleMake) _
                       .Replace("#VEHICLEMODEL#", VehicleModel) _
                       .Replace("#VEHICLEVIN#", VehicleVIN) _
                       .Replace("#VEHICLELOCATION#", VehicleLocation) _
                       .Replace("#SERVICEITEMID#", VehicleServiceItemsID) _
                       .Replace("#DESCRIPTION#", ServiceDescription) _
                       .Replace("#NEXTSERVICEDATE#", Format(NextServiceDate, "MM/dd/yyyy"))

        Dim newEmail As New Logic.AutomationServer_EmailsSent
        newEmail.EmailTo = EmailTo
        newEmail.EmailSubject = EmailSubject
        newEmail.EmailFrom = EmailFrom
        ' The from-address also serves as the display name.
        newEmail.EmailFromName = EmailFrom
        newEmail.EmailBody = EmailBody
        newEmail.KeepSubject = True
        newEmail.isHTML = emailisHTML
        ' The record is created on this method's open connection, and its id is read only after
        ' Create.
        newEmail.Create(connection)
        returnValue = newEmail.id

        Return returnValue
        End Using
    End Function
    ''' <summary>
    ''' Relies on the MailAddress constructor throwing on malformed input. Any exception it raises
    ''' yields False.
    ''' </summary>
    Public Function ValidateEmail(strCheck As String) As Boolean
        Try
            Dim mailAddressCheched As New MailAddress(strCheck)
        Catch
            Return False
        End Try
        Return True
    End Function
End Class
