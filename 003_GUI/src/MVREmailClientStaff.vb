' Lists a contract's client staff who have an email address, each with a checkbox. Selected staff
' are then emailed one MVR report. RefreshGridView must run first: it fills the grid and stores
' the contract, driver and report IDs in the form's fields. btnSendEmail_Click reads the stored
' report ID and joins the checked addresses. It then loads the report's header, license class,
' medical certificate and activity rows into an MvrReportData. EmailReport renders the report to
' bytes with GenerateReport, builds a plain-text body and writes the message with its attachment
' as a row in AutomationServer_EmailsSent.
Imports System.Data.SqlClient
Imports Logic

Public Class MVREmailClientStaff
    ''' <summary>
    ''' These are set only by RefreshGridView. myContractID filters the staff query, and myReportID
    ''' chooses which report btnSendEmail_Click loads and attaches.
    ''' </summary>
    Dim myContractID As Long = 0
    Dim myDriverID As Long = 0
    Dim myReportID As Long = 0

    Public Sub RefreshGridView(ByVal ContractID As Long, ByVal DriverID As Long, ByVal ReportID As Long)
        Dim cmd As New SqlCommand
        Dim myReader As SqlDataReader
        Dim mySQL As String

        Dim myConnString As SqlConnection = New SqlConnection(Database.ConnectionString)

        'Store our current customer record ID
        myContractID = ContractID
        myDriverID = DriverID
        myReportID = ReportID

        Try
            Cursor.Current = Cursors.WaitCursor

            cmd.Connection = myConnString
            myConnString.Open()

            ' On the first load the checkbox column becomes column 0. Setting ColumnCount to 6
            ' then adds five text columns after it, which the code below addresses by index 1 to
            ' 5.
            Dim coll As New DataGridViewCheckBoxColumn()
            dgClientStaff.Columns.Add(coll)
            ' Clears rows from any earlier load so staff are not listed twice.
            dgClientStaff.Rows.Clear()

            dgClientStaff.ColumnCount = 6

            dgClientStaff.AllowUserToDeleteRows = False
            dgClientStaff.AllowUserToOrderColumns = False
            dgClientStaff.AllowUserToAddRows = False

            dgClientStaff.Columns(0).HeaderText = "Select"
            dgClientStaff.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(0).Visible = True

            dgClientStaff.Columns(1).HeaderText = "ID"
            dgClientStaff.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The hidden ID column holds ClientStaff.ID for each row. It is never shown to the
            ' user.
            dgClientStaff.Columns(1).Visible = False

            dgClientStaff.Columns(2).HeaderText = "Category"
            dgClientStaff.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(2).ReadOnly = True

            dgClientStaff.Columns(3).HeaderText = "Name"
            dgClientStaff.Columns(3).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(3).ReadOnly = True

            dgClientStaff.Columns(4).HeaderText = "Email"
            dgClientStaff.Columns(4).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(4).ReadOnly = True
            ' Freezing the Email column also keeps every column to its left in place during
            ' horizontal scrolling.
            dgClientStaff.Columns(4).Frozen = True

            dgClientStaff.Columns(5).HeaderText = "Title"
            dgClientStaff.Columns(5).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(5).ReadOnly = True

            dgClientStaff.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            dgClientStaff.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            dgClientStaff.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            'Setup our SQL statement
            mySQL = "SELECT ClientStaff.ID,ClientStaff.Name,ClientStaff.Title, ClientStaff.Phone1, ClientStaff.PhoneType1, ClientStaff.Phone2, ClientStaff.PhoneType2, ClientStaff.Phone3, ClientStaff.PhoneType3, ClientStaff.Email, ClientStaff.Address, ClientStaff.City, ClientStaff.State, ClientStaff.Zip, ClientStaff.Notes, ClientStaff.EnteredDate, ClientStaff.EnteredBy, ClientStaff.EditedDate, ClientStaff.EditedBy,ISNULL(ClientStaffCategory.Name,'') AS CategoryName,
                        ENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, 
                         ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, ENIssueAccident,ENIssueRoadsideInsp, ENIssueRegDoc, ENIssueDA, ENIssueSS, ENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, 
                         ENFMCSAViolation, ENFMCSASS
                FROM ClientStaff LEFT JOIN ClientStaffCategory ON ClientStaff.CategoryID=ClientStaffCategory.ID
                WHERE ClientStaff.ContractID=@ContractID
                ORDER BY ClientStaffCategory.Name,ClientStaff.Name,ClientStaff.ID"

            'Setup the SQL statement
            cmd.CommandText = mySQL
            ' The query returns many more columns than the grid uses. Only ID, CategoryName, Name,
            ' Email and Title are read. The LEFT JOIN with ISNULL gives staff without a category
            ' an empty CategoryName, and those rows still appear. Rows come back sorted by
            ' category, then name, then ID.
            cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = myContractID
            ' Send stays disabled unless at least one staff row with an email is added. So a
            ' contract with no emailable staff cannot trigger a send.
            btnSendEmail.Enabled = False

            'Execute the Reader
            myReader = cmd.ExecuteReader()
            While myReader.Read
                ' AndAlso short-circuits, so the string comparison never sees a DBNull value.
                ' Staff with a null or empty email are skipped entirely.
                If Not IsDBNull(myReader.Item("Email")) AndAlso myReader.Item("Email") <> "" Then
                    Dim rowID As Long = dgClientStaff.Rows.Add
                    ' Every row starts unchecked, so the user must tick recipients explicitly.
                    dgClientStaff.Rows.Item(rowID).Cells(0).Value = False
                    dgClientStaff.Rows.Item(rowID).Cells(1).Value = myReader.Item("ID")
                    dgClientStaff.Rows.Item(rowID).Cells(2).Value = myReader.Item("CategoryName")
                    dgClientStaff.Rows.Item(rowID).Cells(3).Value = myReader.Item("Name")
                    dgClientStaff.Rows.Item(rowID).Cells(4).Value = myReader.Item("Email")
                    dgClientStaff.Rows.Item(rowID).Cells(5).Value = myReader.Item("Title")
                    btnSendEmail.Enabled = True
                End If
            End While
            dgClientStaff.AutoResizeColumns()
            dgClientStaff.AutoResizeCells(True)
            myReader.Close()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Any failure while loading is shown as the full exception text. The Finally block
            ' still closes the connection.
            MessageBox.Show(ex.ToString())
        Finally
            myConnString.Close()
        End Try

    End Sub

    Private Sub MVREmailClientStaff_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Disposing the form closes it without sending anything.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Recipients are the Email cells (column 4) of checked rows, each followed by a semicolon. For
    ''' example, checking two rows with a@x and b@y gives "a@x;b@y;", with a trailing separator.
    ''' That whole string becomes the single recipient value stored by EmailReport.
    ''' </summary>
    Private Sub btnSendEmail_Click(sender As Object, e As EventArgs) Handles btnSendEmail.Click
        Dim staffEmails As String = ""
        For Each row As System.Windows.Forms.DataGridViewRow In Me.dgClientStaff.Rows
            If row.Cells(0).Value = True Then
                staffEmails += row.Cells(4).Value & ";"
            End If
        Next
        ' An empty string means no row was checked, so no database work happens.
        If staffEmails <> "" Then
            ' If no report row matches myReportID, reportData keeps its defaults. Its reportId is
            ' then 0, and the later queries run with that value.
            Dim reportData As New MvrReportData()
            Using conn As New SqlConnection(Database.ConnectionString)
                conn.Open()

                Dim command As New SqlCommand("", conn)

                ' clientName prefers DivisionName and falls back to ClientName. driverName joins
                ' first, middle and last names, with an empty middle name when it is null.
                ' ContractServiceMapID is 0 unless the report's contract has a checked
                ' ContractServiceMap row for service item 91. A missing MVR request yields an
                ' empty emailAfterReceipt.
                command.CommandText = "SELECT ISNULL(req.emailAfterReceipt,'') emailAfterReceipt,
                    rep.id, rep.reportId, ISNULL(rep.DivisionName,rep.ClientName) clientName,
	                (rep.FirstName+' '+ISNULL(rep.MiddleName,'')+' '+rep.LastName) driverName,
	                rep.LicenseNumber, rep.LicenseState,ISNULL(ContractServiceMap.id,0) AS ContractServiceMapID,isnull(rep.ClientRiskCategory,'') AS ClientRiskCategory,isnull(rep.ClientRiskPoints,0) AS ClientRiskPoints
                FROM SuperVision_MVRReport rep LEFT JOIN SuperVision_MVRRequest req ON req.reportId=rep.id
				LEFT JOIN ContractServiceMap ON rep.contractId=ContractServiceMap.ServiceContractID AND ContractServiceMap.ServiceItemID=91 and ContractServiceMap.Checked=1
                WHERE rep.ID=@ID"
                command.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = myReportID
                Using reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read Then
                        Dim data As New MvrReportData
                        data.emailAfterReceipt = CStr(reader("emailAfterReceipt"))
                        data.reportId = CInt(reader("id"))
                        data.remoteReportId = CInt(reader("reportId"))
                        data.clientName = CStr(reader("clientName"))
                        data.driverName = CStr(reader("driverName"))
                        data.licenseNumber = CStr(reader("LicenseNumber"))
                        data.licenseState = CStr(reader("LicenseState"))
                        ' Risk lines appear in the email body only when the ContractServiceMap
                        ' join found a row, meaning its id is above 0.
                        data.showRiskData = IIf(reader("ContractServiceMapID") > 0, True, False)
                        data.riskCategory = CType(reader("ClientRiskCategory"), String)
                        data.riskPoints = CDbl(reader("ClientRiskPoints"))

                        reportData = data
                    End If
                End Using

                ' The same command is reused for the next three queries. @ID stays attached, and
                ' @reportId carries the local report id read above.
                command.Parameters.Add("reportId", SqlDbType.BigInt)
                command.Parameters("reportId").Value = reportData.reportId
                command.CommandText = "SELECT ISNULL(Code,''),ISNULL(Status,'') FROM SuperVision_Class WHERE reportId=@reportId ORDER BY id"
                Using reader As SqlDataReader = command.ExecuteReader()
                    ' Only the first row is read. The class ordered lowest by id supplies both the
                    ' license class and the status, and any later rows are ignored.
                    If reader.Read Then
                        reportData.licenseClass = CStr(reader(0))
                        reportData.licenseStatus = CStr(reader(1))
                    End If
                End Using

                ' As with the class query, only the lowest-id medical certificate row is used.
                command.CommandText = "SELECT ISNULL(Status,'') FROM SuperVision_MedicalCertificate WHERE reportId=@reportId ORDER BY id"
                Using reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read Then
                        reportData.medicalCertificateStatus = CStr(reader(0))
                    End If
                End Using

                ' UNION ALL merges state incidents and additional alerts into one list. The first
                ' column is named Date so that ORDER BY Date DESC can sort the combined rows
                ' newest first. Each row becomes one activity entry.
                command.CommandText = "SELECT ViolSusDate[Date],ISNULL(StateDescription,'') FROM SuperVision_Incident WHERE reportId=@reportId
                    UNION ALL SELECT Date,ISNULL(Description,'') FROM SuperVision_AdditionalAlert WHERE reportId=@reportId
                    ORDER BY Date DESC"
                Using reader As SqlDataReader = command.ExecuteReader()
                    While reader.Read
                        reportData.activity.Add(New MvrReportActivity With {
                                            .activityDate = Logic.Conversion.ToDate(reader(0)),
                                            .description = CStr(reader(1))
                                            })
                    End While
                End Using
            End Using

            ' This runs after the data connection is closed. The confirmation message appears once
            ' EmailReport has written its row.
            EmailReport(reportData, staffEmails)
            MsgBox("Email has been sent!")
        Else
            MsgBox("No Client Staff Selected!")
        End If
    End Sub

    ''' <summary>
    ''' Holds one dated line of the "Activity Discovered" section of the email.
    ''' </summary>
    Public Structure MvrReportActivity
        Property activityDate As Date
        Property description As String
    End Structure

    ''' <summary>
    ''' Fields that are filled only by the follow-up queries default to empty strings or zero. If
    ''' those queries find no row, the body prints blanks instead of failing.
    ''' </summary>
    Public Class MvrReportData
        Property emailAfterReceipt As String
        Property reportId As Integer
        Property remoteReportId As Integer
        Property clientName As String
        Property driverName As String
        Property licenseNumber As String
        Property licenseState As String
        Property licenseClass As String = ""
        Property licenseStatus As String = ""
        Property medicalCertificateStatus As String = ""
        Property activity As New List(Of MvrReportActivity)
        Property riskCategory As String = ""
        Property riskPoints As Double = 0.0#
        Property showRiskData As Boolean = False
    End Class

    ''' <summary>
    ''' Reads the first Company row to build the report header, then has the reporting library
    ''' render the report for report.reportId. The result is returned as a byte array for the
    ''' attachment.
    ''' </summary>
    Private Function GenerateReport(ByVal report As MvrReportData) As Byte()
        Dim mySetup As ReportingClass.SetupClass
        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            Dim command As New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", conn)
            Dim reader As SqlDataReader = command.ExecuteReader()
            reader.Read()
            ' The third header line is composed as "city, state zip", with trailing hyphens and
            ' spaces cut from the zip. For example, city "Ames", state "IA" and zip "50010-" give
            ' "Ames, IA 50010".
            mySetup = New ReportingClass.SetupClass(Database.ConnectionString, CStr(reader("name")), CStr(reader("address1")), CStr(CStr(reader("city")) & ", " & reader("state") & " " & CStr(reader("zip")).TrimEnd("-"c, " "c)), CStr(reader("phone")))
        End Using

        Dim report1 As Object = ReportingClass.Reporting.MvrReportPrint(mySetup, StdReturnStructure.ReturnObjectTypeENUM.CrystalReportObject, report.reportId, True)

        ' The report object is converted to bytes before it is disposed, because the bytes are
        ' still needed after Dispose.
        Dim byteArray() As Byte = ReportingClass.Reporting.StreamToByteArray(report1)
        report1.Dispose()

        Return byteArray
    End Function

    Private Sub EmailReport(ByVal report As MvrReportData, ByVal EmailTo As String)
        Dim EmailAddress As String = EmailTo
        ' For example, client "Acme" and driver "Jo Lee" give the subject "Acme: MVR - Jo Lee".
        Dim Subject = $"{report.clientName}: MVR - {report.driverName}"
        Dim Attachment As Byte() = GenerateReport(report)

        ' Construct the email body
        Dim body As String
        Dim sb As New Text.StringBuilder
        sb.AppendLine("Please see the attached Motor Vehicle Report (MVR) for the driver listed below.")
        sb.AppendLine()
        ' The body shows remoteReportId, while the attachment name below uses the local reportId.
        sb.AppendLine("Report ID: " & report.remoteReportId)
        sb.AppendLine("Driver: " & report.driverName)
        sb.AppendLine()
        sb.AppendLine("License Number: " & report.licenseNumber)
        sb.AppendLine("License State: " & report.licenseState)
        sb.AppendLine("License Class: " & report.licenseClass)
        sb.AppendLine()
        sb.AppendLine("License Status: " & report.licenseStatus)
        sb.AppendLine("Medical Certificate Status: " & report.medicalCertificateStatus)
        sb.AppendLine()
        ' Risk category and points are included only when showRiskData was set from the contract's
        ' service mapping.
        If report.showRiskData Then
            sb.AppendLine("Client Risk Category: " & report.riskCategory)
            sb.AppendLine("Client Risk Points: " & CStr(report.riskPoints))
            sb.AppendLine()
        End If
        sb.AppendLine("Activity Discovered:")
        For Each record As MvrReportActivity In report.activity
            ' Activity dates equal to NullDate print as blank. Any other date prints as
            ' MM-dd-yyyy, followed by " - " and the description.
            Dim recordDate As String = If(Date.Compare(record.activityDate, NullDate) = 0, "", record.activityDate.ToString("MM-dd-yyyy"))
            sb.AppendLine()
            sb.AppendFormat("{0} - {1}", recordDate, record.description)
            sb.AppendLine()
        Next
        sb.AppendLine()
        sb.AppendLine("Northwind Fleet Services")
        sb.AppendLine("Support Services")
        sb.AppendLine("P.O. Box 100 | Springfield, ST 00000")
        sb.AppendLine("Office: 555-010-0100 (Ext. 5) | Fax: 555-010-0199")
        sb.AppendLine("www.fleetservices.example")
        body = sb.ToString
        sb = Nothing

        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            ' The message is stored with EmailSent = 0 rather than sent over SMTP here. Because
            ' the INSERT selects FROM Company, one row is written for each Company row. The sender
            ' address fills both EmailFrom and EmailFromName.
            Dim command As New SqlCommand("INSERT INTO AutomationServer_EmailsSent (
                    EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent,
                    AttachmentData, AttachmentLength, AttachmentName)
                SELECT @sender, @sender, @recipient, @subject, @body, 0,
                    @attachmentData, @attachmentLength, @attachmentName
                FROM Company", conn)
            command.Parameters.AddWithValue("sender", "support@fleetservices.example")
            command.Parameters.AddWithValue("recipient", EmailAddress)
            command.Parameters.AddWithValue("subject", Subject)
            command.Parameters.AddWithValue("body", body)
            command.Parameters.AddWithValue("attachmentData", Attachment)
            ' The attachment length is stored alongside its bytes. Its name is built from the
            ' local report id, for example "MVR_42.pdf".
            command.Parameters.AddWithValue("attachmentLength", Attachment.Length)
            command.Parameters.AddWithValue("attachmentName", "MVR_" & report.reportId & ".pdf")
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
