Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Important Disclosure Regarding Background Reports from the PSP Online Service": the step's text; no answer of it is kept in the application tables, Next stores
''' its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class Disclosure
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppDisclosure()
            Dim dataSet = New dsAppDisclosure()
            Dim transactional = New TransactionalAppDisclosureTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.Disclosure, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.Disclosure.Rows(0)("sigId")), 5600)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
