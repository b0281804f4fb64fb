Imports ReportingClass
Imports Xunit

Public Class ReportTests

    Private Shared Function PdfText(pdf As Byte()) As String
        Return System.Text.Encoding.GetEncoding(1252).GetString(pdf)
    End Function

    <Fact>
    Public Sub MvrReportRendersItsRowsToPdf()
        Dim ds As New dsMvrReport
        Dim report = ds.MvrReport.NewMvrReportRow()
        report.id = 7
        report.FirstName = "JANE"
        report.LastName = "ROE"
        report.LicenseNumber = "D1234567"
        report.LicenseState = "LA"
        ds.MvrReport.AddMvrReportRow(report)
        Dim licenseClass = ds.SuperVision_Class.NewSuperVision_ClassRow()
        licenseClass.id = 1
        licenseClass.reportId = 7
        licenseClass.Code = "A"
        licenseClass.Status = "VALID"
        ds.SuperVision_Class.AddSuperVision_ClassRow(licenseClass)

        Using rpt As New crptMvrReport
            rpt.SetDataSource(ds)
            Dim text = PdfText(ReportingClass.Reporting.StreamToByteArray(rpt))
            Assert.StartsWith("%PDF", text)
            Assert.Contains("D1234567", text)
            Assert.Contains("ROE", text)
            Assert.Contains("VALID", text)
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
