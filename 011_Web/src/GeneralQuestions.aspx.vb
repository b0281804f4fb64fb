Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "General Questions": the step's text; no answer of it is kept in the application tables, Next stores
''' its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class GeneralQuestions
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppGeneralQuestions()
            Dim dataSet = New dsAppGeneralQuestions()
            Dim transactional = New TransactionalAppGeneralQuestionsTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppGeneralQuestionsDataTable, App.id)
            doc.SetDataSource(dataSet)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
