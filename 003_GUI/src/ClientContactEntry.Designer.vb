<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientContactEntry))
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabContactInfo = New System.Windows.Forms.TabPage()
        Me.tabContactInfo_Contents = New GUI.ClientContactEntry_ContactInfo()
        Me.tabTaskInfo = New System.Windows.Forms.TabPage()
        Me.tabTaskInfo_Contents = New GUI.ClientContactEntry_TaskInfo()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ClientContactDocuments1 = New GUI.ClientContactDocuments()
        Me.validator = New GUI.Validator()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.tabs.SuspendLayout()
        Me.tabContactInfo.SuspendLayout()
        Me.tabTaskInfo.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabContactInfo)
        Me.tabs.Controls.Add(Me.tabTaskInfo)
        Me.tabs.Controls.Add(Me.TabPage1)
        Me.tabs.Location = New System.Drawing.Point(12, 12)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(984, 490)
        Me.tabs.TabIndex = 0
        '
        'tabContactInfo
        '
        Me.tabContactInfo.Controls.Add(Me.tabContactInfo_Contents)
        Me.tabContactInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabContactInfo.Name = "tabContactInfo"
        Me.tabContactInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabContactInfo.Size = New System.Drawing.Size(976, 464)
        Me.tabContactInfo.TabIndex = 0
        Me.tabContactInfo.Text = "Contact Info"
        Me.tabContactInfo.UseVisualStyleBackColor = True
        '
        'tabContactInfo_Contents
        '
        Me.tabContactInfo_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabContactInfo_Contents.hasChanged = False
        Me.tabContactInfo_Contents.Location = New System.Drawing.Point(3, 6)
        Me.tabContactInfo_Contents.Name = "tabContactInfo_Contents"
        Me.tabContactInfo_Contents.onValidChanged = Nothing
        Me.tabContactInfo_Contents.Size = New System.Drawing.Size(967, 455)
        Me.tabContactInfo_Contents.TabIndex = 0
        '
        'tabTaskInfo
        '
        Me.tabTaskInfo.Controls.Add(Me.tabTaskInfo_Contents)
        Me.tabTaskInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabTaskInfo.Name = "tabTaskInfo"
        Me.tabTaskInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTaskInfo.Size = New System.Drawing.Size(976, 464)
        Me.tabTaskInfo.TabIndex = 1
        Me.tabTaskInfo.Text = "Billing"
        Me.tabTaskInfo.UseVisualStyleBackColor = True
        '
        'tabTaskInfo_Contents
        '
        Me.tabTaskInfo_Contents._taskDeletions = CType(resources.GetObject("tabTaskInfo_Contents._taskDeletions"), System.Collections.Generic.List(Of Integer))
        Me.tabTaskInfo_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabTaskInfo_Contents.hasChanged = False
        Me.tabTaskInfo_Contents.Location = New System.Drawing.Point(6, 6)
        Me.tabTaskInfo_Contents.Name = "tabTaskInfo_Contents"
        Me.tabTaskInfo_Contents.Size = New System.Drawing.Size(964, 455)
        Me.tabTaskInfo_Contents.TabIndex = 0
        Me.tabTaskInfo_Contents.taskUpdates = CType(resources.GetObject("tabTaskInfo_Contents.taskUpdates"), System.Collections.Generic.HashSet(Of String))
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ClientContactDocuments1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(976, 464)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Documents"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ClientContactDocuments1
        '
        Me.ClientContactDocuments1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClientContactDocuments1.Location = New System.Drawing.Point(3, 3)
        Me.ClientContactDocuments1.Name = "ClientContactDocuments1"
        Me.ClientContactDocuments1.Size = New System.Drawing.Size(973, 458)
        Me.ClientContactDocuments1.TabIndex = 0
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(921, 514)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 36
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(840, 514)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 35
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(759, 514)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 34
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(678, 514)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 33
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'ClientContactEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 549)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.tabs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(540, 588)
        Me.Name = "ClientContactEntry"
        Me.Text = "Client Contact Entry/Edit"
        Me.tabs.ResumeLayout(False)
        Me.tabContactInfo.ResumeLayout(False)
        Me.tabTaskInfo.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabContactInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabTaskInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabContactInfo_Contents As GUI.ClientContactEntry_ContactInfo
    Friend WithEvents tabTaskInfo_Contents As GUI.ClientContactEntry_TaskInfo

    Friend WithEvents validator As GUI.Validator
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ClientContactDocuments1 As GUI.ClientContactDocuments
End Class
