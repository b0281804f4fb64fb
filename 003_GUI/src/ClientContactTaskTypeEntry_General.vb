Public Class ClientContactTaskTypeEntry_General
    '--------------------------------------------------------------------------------------------------------------------
    ' Events.
    '--------------------------------------------------------------------------------------------------------------------
    Public Delegate Sub OnValidationDelegate(isValid As Boolean)

    Public Property onValidation As OnValidationDelegate


    '--------------------------------------------------------------------------------------------------------------------
    ' Member variables.
    '--------------------------------------------------------------------------------------------------------------------
    Private _taskType As Global.Logic.ContactTaskType


    '--------------------------------------------------------------------------------------------------------------------
    ' Members.
    '--------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the information from the GUI controls so it can be saved to the database.
    ''' </summary>
    Public Sub GetUserEdits()
        With _taskType
            .name = txtName.Text
            .description = txtDescription.Text
            .billableAmount = txtBillableAmount.Value
            .qbItemName = txtQBItemName.Text
            .driverPreQual = chkPreQual.Checked
        End With
    End Sub


    ''' <summary>
    ''' Takes an existing client contact task type object and populates the various controls on the form with the values.
    ''' </summary>
    ''' <param name="taskType">A Logic.ContactTaskType object that represents a specific type of service 
    ''' that the company performs for the client.</param>
    Public Sub SetValues(taskType As Global.Logic.ContactTaskType)
        _taskType = taskType
        With _taskType
            txtId.Text = CStr(.id)
            txtName.Text = .name
            txtDescription.Text = .description
            txtBillableAmount.Value = .billableAmount
            txtQBItemName.Text = .qbItemName
            chkPreQual.Checked = .driverPreQual
            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
        End With
    End Sub


    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

    End Sub


    '--------------------------------------------------------------------------------------------------------------------
    ' Events.
    '--------------------------------------------------------------------------------------------------------------------
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ValidateChildren()
    End Sub

    Private Sub required_Validating(sender As TextBox, e As EventArgs) Handles txtName.Validating, txtQBItemName.Validating, txtBillableAmount.Validating, txtBillableAmount.TextChanged, txtName.TextChanged, txtQBItemName.TextChanged
        Dim message As String = vbNullString
        If sender.Text.Length = 0 Then message = "required"

        validator.SetError(sender, message)
        If onValidation IsNot Nothing Then onValidation.Invoke(Not validator.HasErrors())
    End Sub


End Class
