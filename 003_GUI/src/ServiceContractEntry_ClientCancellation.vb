''' <summary>
''' The service-items tab's page for ending a contract: the end date, the reason (ContractEndReason) and a button that
''' saves them, making the contract Inactive when it has an end date (Active again when the date is cleared).
''' </summary>
Public Class ServiceContractEntry_ClientCancellation
    Inherits UserControl

    ''' <summary>
    ''' The contract shown by SetValues. SaveCancellation reads only its id before saving, and after
    ''' a successful save it copies the four saved values back onto it, so other tabs holding the
    ''' same object see them.
    ''' </summary>
    Private _contract As Logic.ServiceContract

    ''' <summary>
    ''' ShowCheckBox lets the date be left unchecked, which stands for "no end date". SetValues
    ''' unchecks it when the contract holds NullDate, and SaveCancellation writes NullDate back when
    ''' it is unchecked.
    ''' </summary>
    Friend dtEndDate As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Location = New Point(145, 12), .Width = 260}
    Friend ddlReason As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(145, 40), .Width = 260}
    Friend WithEvents btnSaveCancellation As New Button With {.Text = "Save Cancellation", .Location = New Point(145, 72), .Size = New Size(140, 26)}
    Friend validator As New Validator

    Sub New()
        Me.Controls.Add(New Label With {.Text = "Contract End Date", .Location = New Point(12, 15), .Size = New Size(130, 20)})
        Me.Controls.Add(New Label With {.Text = "End Reason", .Location = New Point(12, 43), .Size = New Size(130, 20)})
        Me.Controls.AddRange({dtEndDate, ddlReason, btnSaveCancellation})
    End Sub

    Public Sub Initialize(threadPool As Logic.ThreadPool)
        ' A blank first entry with id 0 means "no reason". SaveCancellation treats SelectedId 0 as
        ' missing.
        ddlReason.Items.Add(New ListItem("", 0))
        ddlReason.Items.AddRange((From reason In Logic.ContractEndReason.List() Select New ListItem(reason.Value, reason.Key)).ToArray)
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)
        _contract = contract
        ' The picker's value is assigned only when there is a real date, so a NullDate value is
        ' never pushed into it.
        dtEndDate.Checked = (contract.contractEndDate <> Logic.DateExtensions.NullDate)
        If dtEndDate.Checked Then dtEndDate.Value = contract.contractEndDate
        ddlReason.SelectId(contract.contractEndReasonID)
        ' Clears any "required" mark left by an earlier failed save on another contract.
        validator.Clear()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        btnSaveCancellation.Enabled = permFunc("Service Contract Entry/Edit")
    End Sub

    ''' <summary>Saves the end date and reason on the contract; False (nothing saved) when a date has no reason.</summary>
    Public Function SaveCancellation() As Boolean
        ' A reason is required only when an end date is checked. Clearing the date with the blank
        ' reason passes, and on failure the method returns False before anything is saved.
        validator.SetError(ddlReason, If(dtEndDate.Checked AndAlso ddlReason.SelectedId = 0, "required", Nothing))
        If validator.HasErrors Then Return False
        Try
            ' A separate contract object is built from the id, and only the end date, reason and
            ' status are set on it before Save. Pending edits on the window's copy are therefore
            ' not written here.
            Dim contract As New Logic.ServiceContract(_contract.id)
            contract.contractEndDate = If(dtEndDate.Checked, dtEndDate.Value.Date, Logic.DateExtensions.NullDate)
            contract.contractEndReasonID = ddlReason.SelectedId
            ' The reason text is the combo's display text, so it is blank when the id-0 entry is
            ' selected.
            contract.contractEndReason = ddlReason.Text
            ' A checked date saves "Inactive" and an unchecked one saves "Active", whatever the
            ' status was before.
            contract.status = If(dtEndDate.Checked, "Inactive", "Active")
            contract.Save(Logic.User.current.username)
            ' The window's copy is updated only after Save returns. If Save throws, the catch runs
            ' and _contract keeps its old values.
            _contract.contractEndDate = contract.contractEndDate
            _contract.contractEndReasonID = contract.contractEndReasonID
            _contract.contractEndReason = contract.contractEndReason
            _contract.status = contract.status
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving the contract's cancellation.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSaveCancellation_Click(sender As Object, e As EventArgs) Handles btnSaveCancellation.Click
        SaveCancellation()
    End Sub
End Class
