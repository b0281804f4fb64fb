' Integration tests of the ReportingClass.Reporting builders against the seeded database. Each
' test inserts the rows a report needs with the Scalar helper and runs one report through a
' SetupClass holding the connection string. It then inspects the produced PDF bytes or the
' DataTable or typed dataset behind them, and deletes its rows in Finally. Several tests sign in
' as the seeded admin before calling the report.
Imports System.Data.SqlClient
Imports ReportingClass
Imports Xunit

Public Class ReportTests
    ''' <summary>
    ''' Every SetupClass below and the Scalar helper use this connection string.
    ''' </summary>
    Private Const CS As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet"

    Private Shared Function PdfText(pdf As Byte()) As String
        ' Decoding as code page 1252 turns each byte into one character, so text written
        ' uncompressed in the PDF can be found with Contains.
        Return System.Text.Encoding.GetEncoding(1252).GetString(pdf)
    End Function

    Private Shared Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(CS)
            cn.Open()
            ' Returns the first column of the first row; SCOPE_IDENTITY() gives a decimal, which
            ' the callers turn into Long with CLng.
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub MvrReportPrintRendersTheReportRowsFromTheDatabase()
        Dim id = CLng(Scalar("INSERT INTO SuperVision_MVRReport (contractId, FirstName, LastName, LicenseNumber, LicenseState) VALUES (1, 'JANE', 'ROE', 'MVRT4711', 'LA'); SELECT SCOPE_IDENTITY()"))
        ' The class row is tied to the report through reportId, so the printed report is expected
        ' to show its status next to the license number.
        Scalar("INSERT INTO SuperVision_Class (reportId, Code, Status) VALUES (" & id & ", 'A', 'VALIDCLASS')")
        Try
            Dim rpt = ReportingClass.Reporting.MvrReportPrint(New SetupClass(CS, "Co", "Addr", "City", ""), 2, CInt(id), True)
            ' StreamToByteArray reads the report's stream into bytes, and the %PDF header shows
            ' the result is a PDF.
            Dim text = PdfText(ReportingClass.Reporting.StreamToByteArray(rpt))
            Assert.StartsWith("%PDF", text)
            Assert.Contains("MVRT4711", text)
            Assert.Contains("VALIDCLASS", text)
        Finally
            Scalar("DELETE FROM SuperVision_Class WHERE reportId = " & id & "; DELETE FROM SuperVision_MVRReport WHERE id = " & id)
        End Try
    End Sub

    <Fact>
    Public Sub DrugRandomizerSelectionSaveShowsTheDriverWithTheSocialMasked()
        Assert.True(Logic.User.Login("admin", "admin"))
        Dim testId = CLng(Scalar("INSERT INTO DrugRandomizerTest (ProfileName, EnteredBy, EnteredDate) VALUES ('Pool A', 'admin', GETDATE()); SELECT SCOPE_IDENTITY()"))
        ' The social number is stored encrypted with Logic's key, so the report must decrypt and
        ' mask it; the plain number must not appear anywhere in the PDF.
        Dim ssn = Logic.StringExtensions.passwordEncrypt("123-45-6789", Logic.Database.EncryptionKey)
        Scalar("INSERT INTO DrugRandomizerTestReportDetail (TestID, ContractID, PoolName, DriverName, SSNCrypt, DrugSelection) VALUES (" & testId & ", 1, 'Pool A', 'PAT POOL', '" & ssn & "', 1)")
        Try
            Dim saved = ReportingClass.Reporting.DrugRandomizerSelectionDetailsReportSave(New SetupClass(CS, "Co", "Addr", "City", ""), CInt(testId), 1)
            Dim text = PdfText(saved.Item2)
            ' Item1 of the saved result is expected to be the byte count of the PDF in Item2.
            Assert.Equal(saved.Item2.Length, saved.Item1)
            Assert.Contains("PAT POOL", text)
            Assert.Contains("XXX-XX-6789", text)
            Assert.DoesNotContain("123-45-6789", text)
        Finally
            Scalar("DELETE FROM DrugRandomizerTestReportDetail WHERE TestID = " & testId & "; DELETE FROM DrugRandomizerTest WHERE ID = " & testId)
        End Try
    End Sub

    <Fact>
    Public Sub SelectionReportsShowEachContractsOwnPrimaryContact()
        Assert.True(Logic.User.Login("admin", "admin"))
        ' One customer with two contracts, each with its own staff member flagged ENDARandom,
        ' checks that both reports take the contact from each row's own contract rather than one
        ' contact per customer.
        Dim customerId = CLng(Scalar("INSERT INTO Customer (Name) VALUES ('Two Yards Inc'); SELECT SCOPE_IDENTITY()"))
        Dim contracts = {CLng(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES (" & customerId & ", 'Active'); SELECT SCOPE_IDENTITY()")),
                         CLng(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES (" & customerId & ", 'Active'); SELECT SCOPE_IDENTITY()"))}
        Dim testId = CLng(Scalar("INSERT INTO DrugRandomizerTest (ProfileName, EnteredBy, EnteredDate) VALUES ('Pool B', 'admin', GETDATE()); SELECT SCOPE_IDENTITY()"))
        For Each c In contracts
            Scalar("INSERT INTO ClientStaff (ContractID, Name, Email, ENDARandom) VALUES (" & c & ", 'Staff " & c & "', 'staff" & c & "@example.test', 1)")
            Scalar("INSERT INTO DrugRandomizerTestReportDetail (TestID, ContractID, PoolName, GroupName, DriverName, DrugSelection) VALUES (" & testId & ", " & c & ", 'Pool B', 'Random Selection - Selected Participants', 'PAT POOL', 1)")
        Next
        Try
            Dim setup As New SetupClass(CS, "Co", "Addr", "City", "")
            For Each rows As DataTable In {ReportingClass.Reporting.DrugRandomizerSelectionDetailsReport(setup, 1, CInt(testId), False), ReportingClass.Reporting.DrugRandomizerSelectionNotificationReport(setup, 1, CInt(testId), False)}
                For Each c In contracts
                    ' DataTable.Select filters on ContractID, and the first matching row must name
                    ' that contract's staff member.
                    Assert.Equal("Staff " & c, rows.Select("ContractID = " & c)(0)("PrimaryContact").ToString())
                Next
            Next
        Finally
            Scalar("DELETE FROM DrugRandomizerTestReportDetail WHERE TestID = " & testId & "; DELETE FROM DrugRandomizerTest WHERE ID = " & testId & "; DELETE FROM ClientStaff WHERE ContractID IN (" & String.Join(",", contracts) & "); DELETE FROM ServiceContract WHERE CustomerID = " & customerId & "; DELETE FROM Customer WHERE ID = " & customerId)
        End Try
    End Sub

    <Fact>
    Public Sub ComplianceReportRunsUnderADayFirstCulture()
        Assert.True(Logic.User.Login("admin", "admin"))
        Dim testId = CLng(Scalar("INSERT INTO DrugRandomizerTest (ProfileID, ProfileName, TestDate, EnteredBy, EnteredDate) VALUES (1, 'Pool A', '12/15/2026', 'admin', GETDATE()); SELECT SCOPE_IDENTITY()"))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Under en-GB, 12/15 is not a valid day/month date, so the report is expected to find the
        ' row without depending on the thread culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim rows As DataTable = ReportingClass.Reporting.DrugRandomizerProgramComplianceReport(New SetupClass(CS, "Co", "Addr", "City", ""), 1, "1", New Date(2026, 1, 1), New Date(2026, 12, 31, 23, 59, 59), False)
            Assert.Single(rows.Select("TestID = " & testId))
        Finally
            ' The thread culture is restored before cleanup so later tests on this thread see the
            ' culture they started with.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Scalar("DELETE FROM DrugRandomizerTest WHERE ID = " & testId)
        End Try
    End Sub

    <Fact>
    Public Sub RequestDocumentsAreExactlyTheExportedPdf()
        Dim setup As New SetupClass(CS, "Co", "Addr", "City", "")
        ' Each of the three request documents is expected to give its byte count in Item1 and to
        ' end with the %%EOF trailer once trailing whitespace is trimmed.
        For Each pdf In {ReportingClass.Reporting.DrugAlcoholTestRequestReportPrint(setup, 0), ReportingClass.Reporting.DrugAlcoholTestRequestReportPrint2(setup, 0), ReportingClass.Reporting.SPHRequestReportSave(setup, 0, 0, True)}
            Assert.Equal(pdf.Item1, pdf.Item2.Length)
            Assert.EndsWith("%%EOF", PdfText(pdf.Item2).TrimEnd())
        Next
    End Sub

    <Fact>
    Public Sub InvoiceDetailNamesTheDriverOfATaskAndOfATestWithoutMiddleNameOrSuffix()
        Assert.True(Logic.User.Login("admin", "admin"))
        Dim contractId = CLng(Scalar("INSERT INTO ServiceContract (CustomerID, Status, LocationOnInvoice) VALUES (1, 'Active', 1); SELECT SCOPE_IDENTITY()"))
        Dim driverId = CLng(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName) VALUES (" & contractId & ", 'Ann', 'Billed'); SELECT SCOPE_IDENTITY()"))
        ' The invoice's two items reach the same driver by different routes: the MVR item through
        ' a CustomerContactTask whose ItemID is the driver, and the test item through a
        ' DrugAlcoholTest row.
        Dim taskId = CLng(Scalar("INSERT INTO CustomerContactTask (Category, ItemID) VALUES ('Driver', " & driverId & "); SELECT SCOPE_IDENTITY()"))
        Dim testId = CLng(Scalar("INSERT INTO DrugAlcoholTest (ContractID, DriverID, DriverName) VALUES (" & contractId & ", " & driverId & ", 'Ann Billed'); SELECT SCOPE_IDENTITY()"))
        Dim invoiceId = CLng(Scalar("INSERT INTO Invoice (ContractID, InvoiceDate) VALUES (" & contractId & ", GETDATE()); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO InvoiceItems (InvoiceID, Row, ItemID, ItemType, Description) VALUES (" & invoiceId & ", 1, " & taskId & ", 'MVR', 'MVR')")
        Scalar("INSERT INTO InvoiceItems (InvoiceID, Row, ItemID, ItemType, Description) VALUES (" & invoiceId & ", 2, " & testId & ", 'Drug/Alcohol Test', 'Drug test')")
        Try
            Dim ds As dsInvoiceReport = ReportingClass.Reporting.InvoiceDetailByInvoiceReportPrint(New SetupClass(CS, "Co", "Addr", "City", ""), 1, invoiceId, False)
            ' Both rows are expected to name the driver as LastName,FirstName with no space, after
            ' padding is trimmed.
            Assert.Equal({"Billed,Ann", "Billed,Ann"}, ds.InvoiceDetailReportDataTable.Rows.Cast(Of DataRow).Select(Function(r) r("ItemName").ToString().Trim()))
        Finally
            Scalar("DELETE FROM InvoiceItems WHERE InvoiceID = " & invoiceId & "; DELETE FROM Invoice WHERE ID = " & invoiceId & "; DELETE FROM DrugAlcoholTest WHERE ID = " & testId &
                   "; DELETE FROM CustomerContactTask WHERE ID = " & taskId & "; DELETE FROM Driver WHERE ID = " & driverId & "; DELETE FROM ServiceContract WHERE ID = " & contractId)
        End Try
    End Sub

    <Fact>
    Public Sub DriverReportsShowTheDecryptedNumbersOfEncryptedDrivers()
        ' The SSN and license number are inserted only in encrypted form with Logic's key. The
        ' audit is expected to show the SSN masked, and the driver detail to show the license
        ' number in full.
        Dim ssn = Logic.StringExtensions.passwordEncrypt("123-45-6789", Logic.Database.EncryptionKey)
        Dim dl = Logic.StringExtensions.passwordEncrypt("DLX4711", Logic.Database.EncryptionKey)
        Dim id = CLng(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName, SSNCrypt, DLNumberCrypt, HireDate, Terminated) VALUES (1, 'Cy', 'Pher', '" & ssn & "', '" & dl & "', '1/1/2024', 0); SELECT SCOPE_IDENTITY()"))
        Try
            Dim setup As New SetupClass(CS, "Co", "Addr", "City", "")
            Dim audit As DataTable = ReportingClass.Reporting.ContractDriverAuditReportPrint_OBDAVIO(setup, 1, 1, True, Today, Today, False)
            Assert.Equal("XXX-XX-6789", audit.Select("ID = " & id)(0)("SSN").ToString())
            Dim detail As dsDriverDetailReport = ReportingClass.Reporting.DriverDetail2Report_OBDAVIO(setup, 1, False)
            Assert.Equal("DLX4711", detail.DiverDetailReport2DataTable.Select("ID = " & id)(0)("DLNumber").ToString())
        Finally
            Scalar("DELETE FROM Driver WHERE ID = " & id)
        End Try
    End Sub

    <Fact>
    Public Sub QueueRunsTheNamedReportIntoItsViewer()
        ' Takes the customer name of any active contract, so the PDF can be checked for text the
        ' report must have read from the database.
        Dim client = CStr(Scalar("SELECT TOP 1 c.Name FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID WHERE sc.Status = 'Active'"))
        Using queue As New ReportProcessQueue
            ' The queue is set up through setters before ProcessReport. With the Form return type,
            ' its viewer holds the report object and ReportResult holds the exported stream.
            queue.SetReport_Name("Tier1CustomerReport")
            queue.SetReport_Setup(New SetupClass(CS, "Co", "Addr", "City", ""))
            queue.SetReport_Preview(True)
            queue.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
            queue.ProcessReport()
            Assert.IsType(Of crptTier1CustomerReport)(queue.CrystalReportViewer1.ReportSource)
            Assert.Contains(client, PdfText(ReportingClass.Reporting.StreamToByteArray(queue.ReportResult)))
        End Using
    End Sub

    <Fact>
    Public Sub QueueRefusesAReportNameItDoesNotKnow()
        Using queue As New ReportProcessQueue
            queue.SetReport_Name("NoSuchReport")
            queue.SetReport_Setup(New SetupClass())
            queue.SetReport_Preview(True)
            ' An unknown report name is expected to raise ArgumentException with that name in its
            ' message, even with an empty SetupClass.
            Dim ex = Assert.Throws(Of ArgumentException)(Sub() queue.ProcessReport())
            Assert.Contains("NoSuchReport", ex.Message)
        End Using
    End Sub
End Class
