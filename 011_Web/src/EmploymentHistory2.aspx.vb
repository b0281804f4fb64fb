' Binds a grid of employer rows to the employment-history table and builds this step's PDF page
' from the employment-history report. The Add button appends a row through the base step's AddRow.
Imports System.Data.SqlClient
Imports ReportingClass

''' <summary>
''' Application step "Employment History": the employers of the applicant.
''' Next also stores its page of the application PDF (web_DriverApplicationPdf).
''' </summary>
Public Class EmploymentHistory2
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        ' The RowField calls take no table, so each one pairs with the grid and table named in
        ' this Rows call and must come after it.
        Rows("web_DriverApplicationEmploymentHistory", gvRows)
        RowField("CompanyName", txtCompanyNameRow)
        RowField("Address", txtAddressRow)
        RowField("City", txtCityRow)
        RowField("State", txtStateRow)
        RowField("Zip", txtZipRow)
        RowField("ContactName", txtContactNameRow)
        RowField("Phone", txtPhoneRow)
        RowField("PositionHeld", txtPositionHeldRow)
        RowField("EmployedFrom", dtEmployedFromRow)
        RowField("EmployedTo", dtEmployedToRow)
        RowField("ReasonForLeaving", txtReasonForLeavingRow)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub

    Protected Overrides Function PdfPage(connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Using doc = New crptAppEmploymentHistory()
            Dim dataSet = New dsAppEmploymentHistory()
            Dim transactional = New TransactionalAppEmploymentHistoryTableAdapter()
            ' The adapter runs on the caller's connection and transaction, so the report sees rows
            ' written earlier in that same transaction.
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppEmploymentHistoryDataTable, App.id)
            doc.SetDataSource(dataSet)
            ' The report is turned into bytes before the Using block disposes it.
            Return Reporting.StreamToByteArray(doc)
        End Using
    End Function
End Class
