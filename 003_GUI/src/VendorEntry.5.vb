'The handlers the form's events call for: the vendor list fills as the form loads, choosing a vendor shows it, and
'closing with unsaved edits asks first (as the other entry forms do).
Partial Public Class VendorEntry

    Private Sub VendorEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
        If ddlVendor.Items.Count = 0 Then LoadVendors()
    End Sub

    Private Sub ddlVendor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlVendor.SelectedIndexChanged
        If ddlVendor.SelectedIndex >= 0 AndAlso ddlVendor.SelectedId() <> _vendor.id Then LoadVendor(CStr(ddlVendor.SelectedId()))
    End Sub

    Private Sub VendorEntry_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If NotSaved Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the vendor.  Do you want to close without saving?", Nothing)
            If Not YesNoPrompt.choice Then e.Cancel = True
        End If
    End Sub
End Class
