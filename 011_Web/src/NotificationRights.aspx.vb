Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Notification of Rights Regarding Safety Performance History Investigations": the step's text; no answer of it is kept in the application tables, Next stores
''' its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class NotificationRights
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppNotificationRights()
            Dim dataSet = New dsAppGeneric()
            Dim transactional = New TransactionalAppGenericTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppGenericDataTable, App.id)
            doc.SetDataSource(dataSet)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
