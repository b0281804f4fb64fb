Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Controlled Substances & Alcohol Testing Consent Form and Application Certification": the step's text only; no answer of it is kept in the application tables.
''' Next also stores its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class AgreementControlledSubstanceTest
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppControlledSubstancesTestConsent()
            Dim dataSet = New dsAppControlledSubstancesTestConsent()
            Dim transactional = New TransactionalControlledSubstancesTestConsentTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.ControlledSubstancesTestConsent, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig1"), doc.DataDefinition.FormulaFields("pathSig1"), Logic.Conversion.ToInteger(dataSet.ControlledSubstancesTestConsent.Rows(0)("TestingConsentSignatureId")), 5600)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig2"), doc.DataDefinition.FormulaFields("pathSig2"), Logic.Conversion.ToInteger(dataSet.ControlledSubstancesTestConsent.Rows(0)("TestingPolicyReceivedSignatureId")), 5600)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
