Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Certificate of Compliance with Driver License Requirements": the step's text only; no answer of it is kept in the application tables.
''' Next also stores its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class AgreementComplianceCertification
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppComplianceCertificate()
            Dim dataSet = New dsAppComplianceCertificate()
            Dim transactional = New TransactionalAppComplianceCertificateTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppComplianceCertificateDataTable, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.AppComplianceCertificateDataTable.Rows(0)("sigId")), 5600)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
