''' <summary>
''' Application step "Add Employment": one more employer; saving returns to the employment summary.
''' </summary>
Public Class EmploymentHistoryAdd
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

    ''' <summary>This page is outside the master's steps: nothing to enable.</summary>
    Protected Overrides Sub Saved()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
        If GetValidators("add").Cast(Of IValidator).All(Function(v) v.IsValid) Then Response.Redirect("EmploymentSummary2.aspx?appId=" & App.id)
    End Sub
End Class
