Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure": the step's text; no answer of it is kept in the application tables, Next stores
''' its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class ControlledSubstances
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppControlledSubstances()
            Dim dataSet = New dsAppControlledSubstances()
            Dim transactional = New TransactionalAppControlledSubstancesTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.ControlledSubstances, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.ControlledSubstances.Rows(0)("sigId")), 5600)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
