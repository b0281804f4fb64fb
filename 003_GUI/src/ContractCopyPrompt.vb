' Lets the user pick a service contract from a drop-down and passes the chosen contract id to the
' onOkay callback set by the caller. ShowModal sets the title and shows the form modally over
' parent. Okay revalidates first, and the form stays open after the callback runs.
Imports Logic

Public Class ContractCopyPrompt
    Public Delegate Sub OnOkayDelegate(contractId As Integer)
    Public Property onOkay As OnOkayDelegate

    Public Sub New()
        InitializeComponent()

        ' Index 0 holds an empty placeholder, so no contract starts out selected. Both validation
        ' checks rely on this position.
        ddlContracts.Items.AddRange(New ListItem() _
            {New ListItem()} _
            .Concat(ServiceContract.ListAll() _
                    .Select(Function(contract)
                                Return New ListItem(contract.Value, contract.Key)
                            End Function)) _
            .ToArray())
    End Sub

    Public Sub ShowModal(title As String, parent As Form)
        Me.Text = title
        FormExtensions.ShowModal(Me, parent)
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        If Not _Validate() Then
            Return
        End If

        Dim id = ddlContracts.SelectedId()
        onOkay.Invoke(id)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ddlContracts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlContracts.SelectedIndexChanged
        ' Only the placeholder at index 0 is flagged here. Index -1 is caught by _Validate.
        Dim error_ As String = If(ddlContracts.SelectedIndex = 0, "required", Nothing)
        validator.SetError(ddlContracts, error_)
        btnOkay.Enabled = Not validator.HasErrors()
    End Sub

    Private Function _Validate() As Boolean
        ' Using <= 0 also treats index -1 as missing, which is the case when Okay is clicked
        ' before anything has been selected.
        Dim error_ As String = If(ddlContracts.SelectedIndex <= 0, "required", Nothing)
        validator.SetError(ddlContracts, error_)
        btnOkay.Enabled = Not validator.HasErrors()

        Return Not validator.HasErrors()
    End Function
End Class
