Imports System.Data

''' <summary>
''' Application step "Safety Performance History Investigation": the previous employers to be asked for the safety performance history.
''' </summary>
Public Class SafetyHistory
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Rows("web_DriverApplicationSafetyHistory", gvRows)
        RowField("Company", txtCompanyRow)
        RowField("Address", txtAddressRow)
        RowField("City", txtCityRow)
        RowField("State", txtStateRow)
        RowField("Zip", txtZipRow)
        RowField("Phone", txtPhoneRow)
        RowField("Fax", txtFaxRow)
        RowField("EmploymentStart", dtEmploymentStartRow, SqlDbType.DateTime)
        RowField("EmploymentEnd", dtEmploymentEndRow, SqlDbType.DateTime)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub
End Class
