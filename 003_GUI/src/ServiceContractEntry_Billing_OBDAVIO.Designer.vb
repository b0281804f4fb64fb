<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServiceContractEntry_Billing_OBDAVIO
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tabBillingInformation_Contents = New GUI.ServiceContractEntry_BillingInformation_OBDAVIO()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tabNewContractSetup_Contents = New GUI.ServiceContractEntry_NewContractSetup_OBDAVIO()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BillingDocuments1 = New GUI.BillingDocuments()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1186, 605)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tabBillingInformation_Contents)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1178, 579)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Billing Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tabBillingInformation_Contents
        '
        Me.tabBillingInformation_Contents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabBillingInformation_Contents.Location = New System.Drawing.Point(0, 0)
        Me.tabBillingInformation_Contents.Name = "tabBillingInformation_Contents"
        Me.tabBillingInformation_Contents.onValidation = Nothing
        Me.tabBillingInformation_Contents.Size = New System.Drawing.Size(1178, 579)
        Me.tabBillingInformation_Contents.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tabNewContractSetup_Contents)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1178, 579)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "New Contract Setup"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tabNewContractSetup_Contents
        '
        Me.tabNewContractSetup_Contents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabNewContractSetup_Contents.AutoScroll = True
        Me.tabNewContractSetup_Contents.Location = New System.Drawing.Point(6, 6)
        Me.tabNewContractSetup_Contents.Name = "tabNewContractSetup_Contents"
        Me.tabNewContractSetup_Contents.Size = New System.Drawing.Size(1149, 567)
        Me.tabNewContractSetup_Contents.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BillingDocuments1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1178, 579)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Documents"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BillingDocuments1
        '
        Me.BillingDocuments1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BillingDocuments1.Location = New System.Drawing.Point(0, 3)
        Me.BillingDocuments1.Name = "BillingDocuments1"
        Me.BillingDocuments1.Size = New System.Drawing.Size(1172, 570)
        Me.BillingDocuments1.TabIndex = 0
        '
        'ServiceContractEntry_Billing_OBDAVIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "ServiceContractEntry_Billing_OBDAVIO"
        Me.Size = New System.Drawing.Size(1195, 624)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tabBillingInformation_Contents As GUI.ServiceContractEntry_BillingInformation_OBDAVIO
    Friend WithEvents tabNewContractSetup_Contents As GUI.ServiceContractEntry_NewContractSetup_OBDAVIO
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BillingDocuments1 As GUI.BillingDocuments
End Class
