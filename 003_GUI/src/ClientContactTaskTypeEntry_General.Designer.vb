<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactTaskTypeEntry_General
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtQBItemName = New System.Windows.Forms.TextBox()
        Me.chkPreQual = New System.Windows.Forms.CheckBox()
        Me.txtEntered = New System.Windows.Forms.TextBox()
        Me.txtEdited = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBillableAmount = New GUI.NumericTextbox()
        Me.validator = New GUI.Validator()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(91, 3)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(91, 29)
        Me.txtName.MaxLength = 200
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(248, 20)
        Me.txtName.TabIndex = 1
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(91, 55)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(248, 74)
        Me.txtDescription.TabIndex = 2
        '
        'txtQBItemName
        '
        Me.txtQBItemName.Location = New System.Drawing.Point(91, 161)
        Me.txtQBItemName.MaxLength = 100
        Me.txtQBItemName.Name = "txtQBItemName"
        Me.txtQBItemName.Size = New System.Drawing.Size(248, 20)
        Me.txtQBItemName.TabIndex = 4
        '
        'chkPreQual
        '
        Me.chkPreQual.AutoSize = True
        Me.chkPreQual.Location = New System.Drawing.Point(91, 187)
        Me.chkPreQual.Name = "chkPreQual"
        Me.chkPreQual.Size = New System.Drawing.Size(154, 17)
        Me.chkPreQual.TabIndex = 5
        Me.chkPreQual.Text = "Driver PreQual Billable Item"
        Me.chkPreQual.UseVisualStyleBackColor = True
        '
        'txtEntered
        '
        Me.txtEntered.Enabled = False
        Me.txtEntered.Location = New System.Drawing.Point(91, 210)
        Me.txtEntered.Name = "txtEntered"
        Me.txtEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtEntered.TabIndex = 6
        '
        'txtEdited
        '
        Me.txtEdited.Enabled = False
        Me.txtEdited.Location = New System.Drawing.Point(91, 236)
        Me.txtEdited.Name = "txtEdited"
        Me.txtEdited.Size = New System.Drawing.Size(248, 20)
        Me.txtEdited.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(64, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(47, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Description:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Billable Amount:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "QB Item Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Entered By:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 239)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Edited By:"
        '
        'txtBillableAmount
        '
        Me.txtBillableAmount.allowDecimals = True
        Me.txtBillableAmount.Location = New System.Drawing.Point(91, 135)
        Me.txtBillableAmount.Name = "txtBillableAmount"
        Me.txtBillableAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtBillableAmount.TabIndex = 3
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        '
        'ClientContactTaskTypeEntry_General
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEdited)
        Me.Controls.Add(Me.txtEntered)
        Me.Controls.Add(Me.chkPreQual)
        Me.Controls.Add(Me.txtQBItemName)
        Me.Controls.Add(Me.txtBillableAmount)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtId)
        Me.Name = "ClientContactTaskTypeEntry_General"
        Me.Size = New System.Drawing.Size(342, 259)
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtId As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents txtBillableAmount As NumericTextbox
    Friend WithEvents txtQBItemName As TextBox
    Friend WithEvents chkPreQual As CheckBox
    Friend WithEvents txtEntered As TextBox
    Friend WithEvents txtEdited As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents validator As Validator
End Class
