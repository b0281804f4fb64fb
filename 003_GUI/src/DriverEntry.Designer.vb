<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriverEntry
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DriverEntry))
    Me.txtContractID = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.btnNew = New System.Windows.Forms.Button()
    Me.btnCopy = New System.Windows.Forms.Button()
    Me.tabControls = New System.Windows.Forms.TabControl()
    Me.tabDriverInfo = New System.Windows.Forms.TabPage()
    Me.tabDriverInfo_Contents = New GUI.DriverEntry_DriverInfo()
    Me.tabNotes = New System.Windows.Forms.TabPage()
    Me.tabNotes_Contents = New GUI.DriverEntry_Notes()
    Me.tabContactInfo = New System.Windows.Forms.TabPage()
    Me.tabContactInfo_Contents = New GUI.DriverEntry_ContactInfo()
    Me.tabEditHistory = New System.Windows.Forms.TabPage()
    Me.tabEditHistory_Contents = New GUI.DriverEntry_EditHistory()
    Me.tabDPQ2 = New System.Windows.Forms.TabPage()
    Me.tabDPQ2_Contents = New GUI.DriverEntry_DPQ2()
    Me.tabEmploymentHistory = New System.Windows.Forms.TabPage()
    Me.tabEmploymentHistory_Contents = New GUI.DriverEntry_EmploymentHistory()
    Me.tabTraining = New System.Windows.Forms.TabPage()
    Me.tabTraining_Contents = New GUI.DriverEntry_Training()
    Me.tabMvrs = New System.Windows.Forms.TabPage()
    Me.tabMVRs_Contents = New GUI.DriverEntry_MVRs()
    Me.tabGARVINEX = New System.Windows.Forms.TabPage()
    Me.tabGARVINEX_Contents = New GUI.DriverEntry_GARVINEX()
    Me.tabDocuments = New System.Windows.Forms.TabPage()
    Me.DriverDocuments1 = New GUI.DriverDocuments()
    Me.txtDrugPositive = New System.Windows.Forms.TextBox()
    Me.btnMove = New GUI.PermissionButton()
    Me.validator = New GUI.Validator()
    Me.tabControls.SuspendLayout()
    Me.tabDriverInfo.SuspendLayout()
    Me.tabNotes.SuspendLayout()
    Me.tabContactInfo.SuspendLayout()
    Me.tabEditHistory.SuspendLayout()
    Me.tabDPQ2.SuspendLayout()
    Me.tabEmploymentHistory.SuspendLayout()
    Me.tabTraining.SuspendLayout()
    Me.tabMvrs.SuspendLayout()
    Me.tabGARVINEX.SuspendLayout()
    Me.tabDocuments.SuspendLayout()
    DirectCast(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtContractID
    '
    Me.txtContractID.Enabled = False
    Me.txtContractID.Location = New System.Drawing.Point(82, 12)
    Me.txtContractID.Name = "txtContractID"
    Me.txtContractID.Size = New System.Drawing.Size(100, 20)
    Me.txtContractID.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(12, 15)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(64, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Contract ID:"
    '
    'btnExit
    '
    Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnExit.Location = New System.Drawing.Point(1060, 12)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(75, 23)
    Me.btnExit.TabIndex = 15
    Me.btnExit.Text = "Exit"
    Me.btnExit.UseVisualStyleBackColor = True
    '
    'btnSave
    '
    Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSave.Location = New System.Drawing.Point(979, 12)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(75, 23)
    Me.btnSave.TabIndex = 14
    Me.btnSave.Text = "Save"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'btnNew
    '
    Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnNew.Location = New System.Drawing.Point(898, 12)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(75, 23)
    Me.btnNew.TabIndex = 13
    Me.btnNew.Text = "New"
    Me.btnNew.UseVisualStyleBackColor = True
    '
    'btnCopy
    '
    Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCopy.Location = New System.Drawing.Point(724, 12)
    Me.btnCopy.Name = "btnCopy"
    Me.btnCopy.Size = New System.Drawing.Size(75, 23)
    Me.btnCopy.TabIndex = 11
    Me.btnCopy.Text = "Copy"
    Me.btnCopy.UseVisualStyleBackColor = True
    '
    'tabControls
    '
    Me.tabControls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabControls.Controls.Add(Me.tabDriverInfo)
    Me.tabControls.Controls.Add(Me.tabNotes)
    Me.tabControls.Controls.Add(Me.tabContactInfo)
    Me.tabControls.Controls.Add(Me.tabEditHistory)
    Me.tabControls.Controls.Add(Me.tabDPQ2)
    Me.tabControls.Controls.Add(Me.tabEmploymentHistory)
    Me.tabControls.Controls.Add(Me.tabTraining)
    Me.tabControls.Controls.Add(Me.tabMvrs)
    Me.tabControls.Controls.Add(Me.tabGARVINEX)
    Me.tabControls.Controls.Add(Me.tabDocuments)
    Me.tabControls.Location = New System.Drawing.Point(12, 41)
    Me.tabControls.Name = "tabControls"
    Me.tabControls.SelectedIndex = 0
    Me.tabControls.Size = New System.Drawing.Size(1123, 805)
    Me.tabControls.TabIndex = 1
    '
    'tabDriverInfo
    '
    Me.tabDriverInfo.AutoScroll = True
    Me.tabDriverInfo.Controls.Add(Me.tabDriverInfo_Contents)
    Me.tabDriverInfo.Location = New System.Drawing.Point(4, 22)
    Me.tabDriverInfo.Name = "tabDriverInfo"
    Me.tabDriverInfo.Padding = New System.Windows.Forms.Padding(3)
    Me.tabDriverInfo.Size = New System.Drawing.Size(1115, 779)
    Me.tabDriverInfo.TabIndex = 0
    Me.tabDriverInfo.Text = "Driver Info"
    Me.tabDriverInfo.UseVisualStyleBackColor = True
    '
    'tabDriverInfo_Contents
    '
    Me.tabDriverInfo_Contents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabDriverInfo_Contents.AutoScroll = True
    Me.tabDriverInfo_Contents.AutoSize = True
    Me.tabDriverInfo_Contents.Location = New System.Drawing.Point(6, 3)
    Me.tabDriverInfo_Contents.MinimumSize = New System.Drawing.Size(1005, 728)
    Me.tabDriverInfo_Contents.Name = "tabDriverInfo_Contents"
    Me.tabDriverInfo_Contents.onValidation = Nothing
    Me.tabDriverInfo_Contents.Size = New System.Drawing.Size(1088, 752)
    Me.tabDriverInfo_Contents.TabIndex = 0
    '
    'tabNotes
    '
    Me.tabNotes.Controls.Add(Me.tabNotes_Contents)
    Me.tabNotes.Location = New System.Drawing.Point(4, 22)
    Me.tabNotes.Name = "tabNotes"
    Me.tabNotes.Padding = New System.Windows.Forms.Padding(3)
    Me.tabNotes.Size = New System.Drawing.Size(1032, 733)
    Me.tabNotes.TabIndex = 1
    Me.tabNotes.Text = "Notes"
    Me.tabNotes.UseVisualStyleBackColor = True
    '
    'tabNotes_Contents
    '
    Me.tabNotes_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabNotes_Contents.Location = New System.Drawing.Point(6, 6)
    Me.tabNotes_Contents.Name = "tabNotes_Contents"
    Me.tabNotes_Contents.Size = New System.Drawing.Size(1020, 721)
    Me.tabNotes_Contents.TabIndex = 0
    '
    'tabContactInfo
    '
    Me.tabContactInfo.Controls.Add(Me.tabContactInfo_Contents)
    Me.tabContactInfo.Location = New System.Drawing.Point(4, 22)
    Me.tabContactInfo.Name = "tabContactInfo"
    Me.tabContactInfo.Size = New System.Drawing.Size(1032, 733)
    Me.tabContactInfo.TabIndex = 2
    Me.tabContactInfo.Text = "Contact Info"
    Me.tabContactInfo.UseVisualStyleBackColor = True
    '
    'tabContactInfo_Contents
    '
    Me.tabContactInfo_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabContactInfo_Contents.Location = New System.Drawing.Point(3, 3)
    Me.tabContactInfo_Contents.Name = "tabContactInfo_Contents"
    Me.tabContactInfo_Contents.Size = New System.Drawing.Size(1026, 727)
    Me.tabContactInfo_Contents.TabIndex = 0
    '
    'tabEditHistory
    '
    Me.tabEditHistory.Controls.Add(Me.tabEditHistory_Contents)
    Me.tabEditHistory.Location = New System.Drawing.Point(4, 22)
    Me.tabEditHistory.Name = "tabEditHistory"
    Me.tabEditHistory.Size = New System.Drawing.Size(1032, 733)
    Me.tabEditHistory.TabIndex = 3
    Me.tabEditHistory.Text = "Edit History"
    Me.tabEditHistory.UseVisualStyleBackColor = True
    '
    'tabEditHistory_Contents
    '
    Me.tabEditHistory_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabEditHistory_Contents.Location = New System.Drawing.Point(3, 3)
    Me.tabEditHistory_Contents.Name = "tabEditHistory_Contents"
    Me.tabEditHistory_Contents.Size = New System.Drawing.Size(1026, 727)
    Me.tabEditHistory_Contents.TabIndex = 0
    '
    'tabDPQ2
    '
    Me.tabDPQ2.Controls.Add(Me.tabDPQ2_Contents)
    Me.tabDPQ2.Location = New System.Drawing.Point(4, 22)
    Me.tabDPQ2.Name = "tabDPQ2"
    Me.tabDPQ2.Size = New System.Drawing.Size(1032, 733)
    Me.tabDPQ2.TabIndex = 10
    Me.tabDPQ2.Text = "DPQ"
    Me.tabDPQ2.UseVisualStyleBackColor = True
    '
    'tabDPQ2_Contents
    '
    Me.tabDPQ2_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabDPQ2_Contents.Location = New System.Drawing.Point(3, 3)
    Me.tabDPQ2_Contents.Name = "tabDPQ2_Contents"
    Me.tabDPQ2_Contents.Size = New System.Drawing.Size(1026, 727)
    Me.tabDPQ2_Contents.TabIndex = 0
    '
    'tabEmploymentHistory
    '
    Me.tabEmploymentHistory.Controls.Add(Me.tabEmploymentHistory_Contents)
    Me.tabEmploymentHistory.Location = New System.Drawing.Point(4, 22)
    Me.tabEmploymentHistory.Name = "tabEmploymentHistory"
    Me.tabEmploymentHistory.Size = New System.Drawing.Size(1032, 733)
    Me.tabEmploymentHistory.TabIndex = 9
    Me.tabEmploymentHistory.Text = "Employment History"
    Me.tabEmploymentHistory.UseVisualStyleBackColor = True
    '
    'tabEmploymentHistory_Contents
    '
    Me.tabEmploymentHistory_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabEmploymentHistory_Contents.Location = New System.Drawing.Point(11, 10)
    Me.tabEmploymentHistory_Contents.Name = "tabEmploymentHistory_Contents"
    Me.tabEmploymentHistory_Contents.Size = New System.Drawing.Size(1018, 720)
    Me.tabEmploymentHistory_Contents.TabIndex = 0
    '
    'tabTraining
    '
    Me.tabTraining.Controls.Add(Me.tabTraining_Contents)
    Me.tabTraining.Location = New System.Drawing.Point(4, 22)
    Me.tabTraining.Name = "tabTraining"
    Me.tabTraining.Padding = New System.Windows.Forms.Padding(3)
    Me.tabTraining.Size = New System.Drawing.Size(1032, 733)
    Me.tabTraining.TabIndex = 5
    Me.tabTraining.Text = "Training"
    Me.tabTraining.UseVisualStyleBackColor = True
    '
    'tabTraining_Contents
    '
    Me.tabTraining_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabTraining_Contents.Location = New System.Drawing.Point(0, 0)
    Me.tabTraining_Contents.Name = "tabTraining_Contents"
    Me.tabTraining_Contents.Size = New System.Drawing.Size(1032, 733)
    Me.tabTraining_Contents.TabIndex = 0
    '
    'tabMvrs
    '
    Me.tabMvrs.Controls.Add(Me.tabMVRs_Contents)
    Me.tabMvrs.Location = New System.Drawing.Point(4, 22)
    Me.tabMvrs.Name = "tabMvrs"
    Me.tabMvrs.Size = New System.Drawing.Size(1032, 733)
    Me.tabMvrs.TabIndex = 6
    Me.tabMvrs.Text = "MVRs"
    Me.tabMvrs.UseVisualStyleBackColor = True
    '
    'tabMVRs_Contents
    '
    Me.tabMVRs_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabMVRs_Contents.Location = New System.Drawing.Point(3, 3)
    Me.tabMVRs_Contents.Name = "tabMVRs_Contents"
    Me.tabMVRs_Contents.Size = New System.Drawing.Size(1026, 727)
    Me.tabMVRs_Contents.TabIndex = 0
    '
    'tabGARVINEX
    '
    Me.tabGARVINEX.Controls.Add(Me.tabGARVINEX_Contents)
    Me.tabGARVINEX.Location = New System.Drawing.Point(4, 22)
    Me.tabGARVINEX.Name = "tabGARVINEX"
    Me.tabGARVINEX.Padding = New System.Windows.Forms.Padding(3)
    Me.tabGARVINEX.Size = New System.Drawing.Size(1032, 733)
    Me.tabGARVINEX.TabIndex = 7
    Me.tabGARVINEX.Text = "GARVINEX"
    Me.tabGARVINEX.UseVisualStyleBackColor = True
    '
    'tabGARVINEX_Contents
    '
    Me.tabGARVINEX_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabGARVINEX_Contents.Location = New System.Drawing.Point(3, 6)
    Me.tabGARVINEX_Contents.Name = "tabGARVINEX_Contents"
    Me.tabGARVINEX_Contents.Size = New System.Drawing.Size(1029, 727)
    Me.tabGARVINEX_Contents.TabIndex = 0
    '
    'tabDocuments
    '
    Me.tabDocuments.Controls.Add(Me.DriverDocuments1)
    Me.tabDocuments.Location = New System.Drawing.Point(4, 22)
    Me.tabDocuments.Name = "tabDocuments"
    Me.tabDocuments.Size = New System.Drawing.Size(1032, 733)
    Me.tabDocuments.TabIndex = 8
    Me.tabDocuments.Text = "Documents"
    Me.tabDocuments.UseVisualStyleBackColor = True
    '
    'DriverDocuments1
    '
    Me.DriverDocuments1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DriverDocuments1.Location = New System.Drawing.Point(-1, 0)
    Me.DriverDocuments1.Name = "DriverDocuments1"
    Me.DriverDocuments1.Size = New System.Drawing.Size(1032, 733)
    Me.DriverDocuments1.TabIndex = 0
    '
    'txtDrugPositive
    '
    Me.txtDrugPositive.BackColor = System.Drawing.Color.Crimson
    Me.txtDrugPositive.ForeColor = System.Drawing.Color.White
    Me.txtDrugPositive.Location = New System.Drawing.Point(188, 12)
    Me.txtDrugPositive.Name = "txtDrugPositive"
    Me.txtDrugPositive.Size = New System.Drawing.Size(248, 20)
    Me.txtDrugPositive.TabIndex = 7
    Me.txtDrugPositive.Visible = False
    '
    'btnMove
    '
    Me.btnMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnMove.HasPermission = True
    Me.btnMove.Location = New System.Drawing.Point(805, 12)
    Me.btnMove.Name = "btnMove"
    Me.btnMove.Size = New System.Drawing.Size(75, 23)
    Me.btnMove.TabIndex = 12
    Me.btnMove.Text = "Move"
    Me.btnMove.UseVisualStyleBackColor = True
    '
    'validator
    '
    Me.validator.ContainerControl = Me
    Me.validator.Enabled = True
    '
    'DriverEntry
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoScroll = True
    Me.ClientSize = New System.Drawing.Size(1147, 858)
    Me.Controls.Add(Me.btnMove)
    Me.Controls.Add(Me.txtDrugPositive)
    Me.Controls.Add(Me.tabControls)
    Me.Controls.Add(Me.btnCopy)
    Me.Controls.Add(Me.btnNew)
    Me.Controls.Add(Me.btnSave)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtContractID)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "DriverEntry"
    Me.Text = "Driver Entry"
    Me.tabControls.ResumeLayout(False)
    Me.tabDriverInfo.ResumeLayout(False)
    Me.tabDriverInfo.PerformLayout()
    Me.tabNotes.ResumeLayout(False)
    Me.tabContactInfo.ResumeLayout(False)
    Me.tabEditHistory.ResumeLayout(False)
    Me.tabDPQ2.ResumeLayout(False)
    Me.tabEmploymentHistory.ResumeLayout(False)
    Me.tabTraining.ResumeLayout(False)
    Me.tabMvrs.ResumeLayout(False)
    Me.tabGARVINEX.ResumeLayout(False)
    Me.tabDocuments.ResumeLayout(False)
    DirectCast(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents txtContractID As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents btnSave As System.Windows.Forms.Button
  Friend WithEvents btnNew As System.Windows.Forms.Button
  Friend WithEvents btnCopy As System.Windows.Forms.Button
  Friend WithEvents tabControls As System.Windows.Forms.TabControl
  Friend WithEvents tabDriverInfo As System.Windows.Forms.TabPage
  Friend WithEvents tabNotes As System.Windows.Forms.TabPage
  Friend WithEvents tabContactInfo As System.Windows.Forms.TabPage
  Friend WithEvents tabEditHistory As System.Windows.Forms.TabPage
  Friend WithEvents tabDriverInfo_Contents As GUI.DriverEntry_DriverInfo
  Friend WithEvents tabNotes_Contents As GUI.DriverEntry_Notes
  Friend WithEvents tabContactInfo_Contents As GUI.DriverEntry_ContactInfo
  Friend WithEvents tabEditHistory_Contents As GUI.DriverEntry_EditHistory
  Friend WithEvents validator As GUI.Validator
  Friend WithEvents txtDrugPositive As System.Windows.Forms.TextBox
  Friend WithEvents tabTraining As System.Windows.Forms.TabPage
  Friend WithEvents tabTraining_Contents As GUI.DriverEntry_Training
  Friend WithEvents tabMvrs As System.Windows.Forms.TabPage
  Friend WithEvents tabMVRs_Contents As GUI.DriverEntry_MVRs
  Friend WithEvents btnMove As GUI.PermissionButton
  Friend WithEvents tabGARVINEX As System.Windows.Forms.TabPage
  Friend WithEvents tabGARVINEX_Contents As GUI.DriverEntry_GARVINEX
  Friend WithEvents tabDocuments As System.Windows.Forms.TabPage
  Friend WithEvents DriverDocuments1 As GUI.DriverDocuments
  Friend WithEvents tabEmploymentHistory As System.Windows.Forms.TabPage
  Friend WithEvents tabEmploymentHistory_Contents As GUI.DriverEntry_EmploymentHistory
  Friend WithEvents tabDPQ2 As System.Windows.Forms.TabPage
  Friend WithEvents tabDPQ2_Contents As GUI.DriverEntry_DPQ2

End Class
