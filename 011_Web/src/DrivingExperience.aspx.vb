Imports System.Data
Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Driving Experience": the years of driving experience per kind of vehicle.
''' Next also stores its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class DrivingExperience
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Rows("web_DriverApplicationVehicles", gvRows)
        RowField("Years", txtYearsRow, SqlDbType.Float)
        RowField("RequiredCDL", chkRequiredCDLRow, SqlDbType.Bit)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppDrivingExperience()
            Dim dataSet = New dsAppDrivingExperience()
            Dim transactional = New TransactionalAppDrivingExperienceTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppDrivingExperienceDataTable, App.id)
            doc.SetDataSource(dataSet)
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
