Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Application Certification": the step's text only; no answer of it is kept in the application tables.
''' Next also stores its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class ApplicationCertification
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppApplicationCertification()
            Dim dataSet = New dsAppApplicationCertification()
            Dim transactional = New TransactionalAppApplicationCertificationTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.ApplicationCertification, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.ApplicationCertification.Rows(0)("ApplicationCertificationSignatureId")), 6222)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
