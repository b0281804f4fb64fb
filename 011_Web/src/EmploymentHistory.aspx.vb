''' <summary>
''' Application step "Employment History": the employers of the applicant.
''' </summary>
Public Class EmploymentHistory
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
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
End Class
