''' <summary>
''' Shows a driver web account in text boxes, lets the user pick another from a dropdown and saves
''' name and password edits. On load the form starts with a new, empty account and fills the
''' dropdown. Choosing an account replaces _user and refreshes the fields. Save copies the name
''' boxes into _user, saves it, changes the password only if one was typed, signals the monitor and
''' reloads the fields.
''' </summary>
Public Class DriverWebAccountEdit
    Private _user As Logic.DriverAccount
    Private _monitor As SaveMonitor
    Private _gvEditLog_NeedsResized As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Me.DesignMode Or ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Designtime Then
            Return
        Else
            Me.UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc)
            _monitor = New SaveMonitor(Me, Nothing)
        End If
    End Sub
    Public Sub LoadById(acctId As Integer)
        Me.ddlAccount.SelectId(acctId, True)
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If permFunc.Invoke("Driver Web Account Entry/Edit") = False Then
            ' Without a handle the form cannot close yet, so the close is deferred until it is
            ' first shown.
            If Me.IsHandleCreated Then
                Me.Close()
            Else
                AddHandler Me.Shown, Sub(s As Object, ev As EventArgs) Me.Close()
            End If
        End If
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _user = New Logic.DriverAccount
        Call _RefreshAccount()

        Me.ddlAccount.Items.Clear()
        ' A blank entry goes first, followed by one item built from each pair returned by ListAll.
        Me.ddlAccount.Items.AddRange((New ListItem() {New ListItem}).Concat(Logic.DriverAccount.ListAll.Select(Function(acct) New ListItem(acct.Value, acct.Key))).ToArray)
    End Sub

    Private Sub ddlAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlAccount.SelectedIndexChanged
        Try
            Dim selAcctId As Integer = Me.ddlAccount.SelectedId
            ' Ids of zero or less leave _user and the fields unchanged.
            If selAcctId > 0 Then
                _user = New Logic.DriverAccount(selAcctId)
                Call _RefreshAccount()
            End If

        Catch ex As Exception
            Me.HandleException("Error loading account.", ex)

        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            _user.nameFirst = txtNameFirst.Text
            _user.nameMiddle = txtNameMiddle.Text
            _user.nameLast = txtNameLast.Text
            _user.nameSuffix = txtNameSuffix.Text
            _user.Save()

            'Save the password last
            If txtPassword.Text.Trim.Length <> 0 Then
                _user.ChangePassword(txtPassword.Text)
            End If

            _monitor.SignalSave(btnSave)

            Call _RefreshAccount()

        Catch ex2 As InvalidOperationException
            MessageError.ShowDialog("Error Saving Account", ex2.Message)

        Catch ex As Exception
            Me.HandleException("Error saving account.", ex)

        End Try
    End Sub
    Private Sub _RefreshAccount()
        ' An id equal to Nothing, which is 0 for a number, shows "(new)".
        Me.txtId.Text = If(_user.id <> Nothing, _user.id, "(new)")
        Me.txtEmail.Text = _user.email

        Me.txtNameFirst.Text = _user.nameFirst
        Me.txtNameMiddle.Text = _user.nameMiddle
        Me.txtNameLast.Text = _user.nameLast
        Me.txtNameSuffix.Text = _user.nameSuffix
        Me.txtPhone.Text = _user.phone

        ' Clearing the box on each refresh keeps the next save from changing the password again.
        Me.txtPassword.Text = ""
        Me.txtLastLogin.Text = If(_user.dateLastLogin, "")

        Me.txtPassword.Width = Me.txtEmail.Width - 8


        Me.reminder.SetReminder(Me.txtPassword, "Leave this blank to not change the password.")

    End Sub
End Class
