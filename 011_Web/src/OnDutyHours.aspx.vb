Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Driver Statement of On-Duty Hours": the step's text; no answer of it is kept in the application tables, Next stores
''' its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class OnDutyHours
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppOnDutyHours()
            Dim dataSet = New dsAppOnDutyHours()
            Dim transactional = New TransactionalAppOnDutyHoursTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppOnDutyHours, App.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSigOnDutyHours"), doc.DataDefinition.FormulaFields("pathSigOnDutyHours"), Logic.Conversion.ToInteger(dataSet.AppOnDutyHours.Rows(0)("sigOnDutyHoursId")), 5600)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSigCompensatedWork"), doc.DataDefinition.FormulaFields("pathSigCompensatedWork"), Logic.Conversion.ToInteger(dataSet.AppOnDutyHours.Rows(0)("sigCompensatedWorkId")), 5600)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
