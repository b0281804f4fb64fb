''' <summary>
''' The billing tab's page of a contract: bill period (required), amount, who is billed (name or another contract),
''' QuickBooks class and the early-payment discount, saved on the contract with its own button. onValidation is told
''' whether the page's fields are valid.
''' </summary>
Public Class ServiceContractEntry_BillingInformation_OBDAVIO
    Inherits UserControl

    ''' <summary>
    ''' onValidation may be left Nothing; _Validate calls it only when it is set.
    ''' </summary>
    Public Delegate Sub OnValidationDelegate(isValid As Boolean)
    Public Property onValidation As OnValidationDelegate

    Private _contract As Logic.ServiceContract
    ''' <summary>
    ''' Top of the next field row. Field initializers run before Sub New, so by then it sits below
    ''' the last field and the button goes 6 pixels under it.
    ''' </summary>
    Private _top As Integer = 12

    Friend ddlBillPeriod As ComboBox = _AddField("Bill Period", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtBillAmount As TextBox = _AddField("Bill Amount", New TextBox)
    Friend txtBillTo As TextBox = _AddField("Bill To", New TextBox)
    Friend ddlBillToContract As ComboBox = _AddField("Bill To Contract", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtQBClass As TextBox = _AddField("QuickBooks Class", New TextBox)
    Friend txtDiscount As TextBox = _AddField("Early Pay Discount %", New TextBox)
    Friend WithEvents btnSaveBilling As New Button With {.Text = "Save Billing", .Size = New Size(110, 26)}
    Friend validator As New Validator

    Sub New()
        btnSaveBilling.Location = New Point(145, _top + 6)
        Me.Controls.Add(btnSaveBilling)
    End Sub

    Private Function _AddField(Of T As Control)(label As String, ctl As T) As T
        Me.Controls.Add(New Label With {.Text = label, .Location = New Point(12, _top + 3), .Size = New Size(130, 20)})
        ctl.Location = New Point(145, _top)
        ctl.Width = 260
        Me.Controls.Add(ctl)
        _top += ctl.Height + 6
        Return ctl
    End Function

    ''' <summary>
    ''' Item 0 is a blank ListItem with id 0, so SelectedId 0 means no choice. The bill-period check
    ''' relies on this.
    ''' </summary>
    Private Shared Sub _Fill(ddl As ComboBox, items As IEnumerable(Of KeyValuePair(Of Integer, String)))
        ddl.Items.Clear()
        ddl.Items.Add(New ListItem("", 0))
        ddl.Items.AddRange((From item In items Select New ListItem(item.Value, item.Key)).ToArray)
    End Sub

    Public Sub Initialize(threadPool As Logic.ThreadPool)
        _Fill(ddlBillPeriod, Logic.ServiceContractBillPeriod.List())
        _Fill(ddlBillToContract, Logic.ServiceContract.ListActive())
    End Sub

    ''' <summary>
    ''' SaveBilling needs this to have run, since it reads _contract.id.
    ''' </summary>
    Public Sub SetValues(contract As Logic.ServiceContract)
        _contract = contract
        ddlBillPeriod.SelectId(contract.billPeriodID)
        txtBillAmount.Text = contract.billAmount.ToString
        txtBillTo.Text = contract.billTo
        ddlBillToContract.SelectId(contract.billToContractID)
        txtQBClass.Text = contract.qbClass
        txtDiscount.Text = contract.percentDiscountEarlyPay.ToString
        ' This tells onValidation the state of the values just shown.
        _Validate()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        btnSaveBilling.Enabled = permFunc("Service Contract Entry/Edit")
    End Sub

    Private Function _Validate() As Boolean
        validator.SetError(ddlBillPeriod, If(ddlBillPeriod.SelectedId = 0, "required", Nothing))
        If onValidation IsNot Nothing Then onValidation.Invoke(Not validator.HasErrors)
        Return Not validator.HasErrors
    End Function

    ''' <summary>Saves the billing fields on the contract; False (nothing saved) while no bill period is chosen.</summary>
    Public Function SaveBilling() As Boolean
        If Not _Validate() Then Return False
        Try
            ' A new ServiceContract is built from the id instead of editing _contract, and only
            ' the billing fields below are assigned on it.
            Dim contract As New Logic.ServiceContract(_contract.id)
            contract.billPeriodID = ddlBillPeriod.SelectedId
            contract.billAmount = Logic.Conversion.ToDouble(txtBillAmount.Text)
            contract.billTo = txtBillTo.Text
            contract.billToContractID = ddlBillToContract.SelectedId
            contract.qbClass = txtQBClass.Text
            contract.percentDiscountEarlyPay = Logic.Conversion.ToDouble(txtDiscount.Text)
            contract.Save(Logic.User.current.username)
            ' The saved contract becomes _contract and its values are shown again, which also
            ' re-runs validation.
            SetValues(contract)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving the contract's billing.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSaveBilling_Click(sender As Object, e As EventArgs) Handles btnSaveBilling.Click
        SaveBilling()
    End Sub
End Class
