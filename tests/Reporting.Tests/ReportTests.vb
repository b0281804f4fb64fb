Imports System.Data.SqlClient
Imports ReportingClass
Imports Xunit

Public Class ReportTests
    Private Const CS As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet"

    Private Shared Function PdfText(pdf As Byte()) As String
        Return System.Text.Encoding.GetEncoding(1252).GetString(pdf)
    End Function

    Private Shared Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(CS)
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub MvrReportPrintRendersTheReportRowsFromTheDatabase()
        Dim id = CLng(Scalar("INSERT INTO SuperVision_MVRReport (contractId, FirstName, LastName, LicenseNumber, LicenseState) VALUES (1, 'JANE', 'ROE', 'MVRT4711', 'LA'); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO SuperVision_Class (reportId, Code, Status) VALUES (" & id & ", 'A', 'VALIDCLASS')")
        Try
            Dim rpt = ReportingClass.Reporting.MvrReportPrint(New SetupClass(CS, "Co", "Addr", "City", ""), 2, CInt(id), True)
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
        Dim ssn = Logic.StringExtensions.passwordEncrypt("123-45-6789", Logic.Database.EncryptionKey)
        Scalar("INSERT INTO DrugRandomizerTestReportDetail (TestID, ContractID, PoolName, DriverName, SSNCrypt, DrugSelection) VALUES (" & testId & ", 1, 'Pool A', 'PAT POOL', '" & ssn & "', 1)")
        Try
            Dim saved = ReportingClass.Reporting.DrugRandomizerSelectionDetailsReportSave(New SetupClass(CS, "Co", "Addr", "City", ""), CInt(testId), 1)
            Dim text = PdfText(saved.Item2)
            Assert.Equal(saved.Item2.Length, saved.Item1)
            Assert.Contains("PAT POOL", text)
            Assert.Contains("XXX-XX-6789", text)
            Assert.DoesNotContain("123-45-6789", text)
        Finally
            Scalar("DELETE FROM DrugRandomizerTestReportDetail WHERE TestID = " & testId & "; DELETE FROM DrugRandomizerTest WHERE ID = " & testId)
        End Try
    End Sub

    <Fact>
    Public Sub QueueRunsTheNamedReportIntoItsViewer()
        Dim client = CStr(Scalar("SELECT TOP 1 c.Name FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID WHERE sc.Status = 'Active'"))
        Using queue As New ReportProcessQueue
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
            Dim ex = Assert.Throws(Of ArgumentException)(Sub() queue.ProcessReport())
            Assert.Contains("NoSuchReport", ex.Message)
        End Using
    End Sub
End Class
