' Asks the user to confirm deleting a service contract by typing YES. ShowDialog fills in the
' client name and contract id, then shows the form modally over the MDI form. The caller reads
' choice afterwards.
Imports Logic

Public Class ConfirmContractDeletion
    Public Property choice As Boolean
    Public Sub New()

        InitializeComponent()

        PictureBox1.Image = My.Resources.warning
    End Sub

    ''' <summary>
    ''' Deletion is refused while the validator still holds an error for the confirmation box.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If validator.HasErrors Then
            Return
        End If

        choice = True
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        choice = False
    End Sub
    ''' <summary>
    ''' The match is exact and case-sensitive. For example, "yes" or " YES" gets the must-be error
    ''' and empty text gets the required error. Any error disables Delete.
    ''' </summary>
    Private Sub txtConfirm_TextChanged(sender As Object, e As EventArgs) Handles txtConfirm.TextChanged
        If txtConfirm.Text.Length = 0 Then
            validator.SetError(txtConfirm, "required to delete")
        ElseIf txtConfirm.Text <> "YES" Then
            validator.SetError(txtConfirm, "must be 'YES'")
        Else
            validator.SetError(txtConfirm, Nothing)
        End If

        btnDelete.Enabled = Not validator.HasErrors
    End Sub

    Public Overloads Sub ShowDialog(contract As ServiceContract)
        txtClient.Text = contract.customer.name
        txtContractID.Text = contract.id
        MyBase.ShowDialog(My.Forms.MDI)
    End Sub
End Class
