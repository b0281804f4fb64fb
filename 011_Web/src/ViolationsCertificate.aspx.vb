' Declares the violations certificate step's single fields and its repeating violation rows, then
' builds the step's PDF page on the caller's connection and transaction. PdfPage counts the
' application's violation rows. With at least one, it fills the violations report; with none, it
' fills the empty report from the no-violations adapter. Either way the report gets the data set
' and a signature picture from the first filled row's sigId, and is returned as bytes.
Imports System.Data
Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Certificate of Violations": whether the applicant had violations, the license, each violation and the signature.
''' Next also stores its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class ViolationsCertificate
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("ViolationsCertHasViolations", ynViolationsCertHasViolations, SqlDbType.Bit)
        Field("ViolationsCertLicenseNumber", txtViolationsCertLicenseNumber)
        Field("ViolationsCertLicenseState", txtViolationsCertLicenseState)
        Field("ViolationsCertSignatureId", sigViolationsCertSignatureId, SqlDbType.BigInt)
        ' The violation rows go to web_DriverApplicationViolations, the same table PdfPage counts
        ' to choose its report.
        Rows("web_DriverApplicationViolations", gvRows)
        RowField("ViolationDate", dtViolationDateRow, SqlDbType.DateTime)
        RowField("Offense", txtOffenseRow)
        RowField("Location", txtLocationRow)
        RowField("VehicleType", txtVehicleTypeRow)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        ' The count runs inside the caller's transaction, so rows written earlier in that
        ' transaction are counted too.
        Dim command As New SqlCommand("SELECT COUNT(*) FROM web_DriverApplicationViolations WHERE AppId=@appId", connection, transaction)
        command.Parameters.AddWithValue("appId", App.id)
        Dim dataSet = New dsAppViolationsCertificate()
        If CInt(command.ExecuteScalar) > 0 Then
            Using doc = New crptAppViolationsCertificate()
                Dim transactional = New TransactionalAppViolationsCertificateTableAdapter()
                transactional.SetConnection(connection, transaction)
                transactional.Fill(dataSet.AppViolationsCertificateDataTable, App.id)
                doc.SetDataSource(dataSet)
                ' The signature id is read from Rows(0), so the fill must return at least one row
                ' for this application.
                Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.AppViolationsCertificateDataTable.Rows(0)("sigId")), 5600)
                Return Reporting.StreamToByteArray(doc)
            End Using
        End If
        ' Reached only when the count is zero; the empty report is filled from the no-violations
        ' adapter instead.
        Using doc = New crptAppViolationsCertificate_Empty()
            Dim transactional = New TransactionalAppNoViolationsCertificateTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppNoViolationsCertificateDataTable, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.AppNoViolationsCertificateDataTable.Rows(0)("sigId")), 5600)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
