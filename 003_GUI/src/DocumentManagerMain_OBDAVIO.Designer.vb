Partial Class DocumentManagerMain_OBDAVIO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentManagerMain_OBDAVIO))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnRotate = New System.Windows.Forms.Button()
        Me.btnDownloadFile = New System.Windows.Forms.Button()
        Me.txtEntered = New System.Windows.Forms.TextBox()
        Me.txtFriendlyName = New System.Windows.Forms.TextBox()
        Me.btnMarkReviewed = New System.Windows.Forms.Button()
        Me.txtReviewedBy = New System.Windows.Forms.TextBox()
        Me.chkReviewed = New System.Windows.Forms.CheckBox()
        Me.chkActiveItemsOnly = New System.Windows.Forms.CheckBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtDeletedBy = New System.Windows.Forms.TextBox()
        Me.chkDeleted = New System.Windows.Forms.CheckBox()
        Me.txtOriginalCategoryID = New System.Windows.Forms.TextBox()
        Me.ddlExtraID = New GUI.HintedComboBox()
        Me.lblExtraId = New System.Windows.Forms.Label()
        Me.ddlSubCategory = New GUI.HintedComboBox()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtDocID = New System.Windows.Forms.TextBox()
        Me.txtFileType = New System.Windows.Forms.TextBox()
        Me.ddlCategory = New GUI.HintedComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.wbDoc = New System.Windows.Forms.WebBrowser()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.txtFullFileName = New System.Windows.Forms.TextBox()
        Me.chkShowDeleted = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnExpandAll = New System.Windows.Forms.Button()
        Me.btnCollapseAll = New System.Windows.Forms.Button()
        Me.chkOnlyDocsToReviewed = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtExportType = New System.Windows.Forms.TextBox()
        Me.txtExportSubCatID = New System.Windows.Forms.TextBox()
        Me.txtExportCatName = New System.Windows.Forms.TextBox()
        Me.txtExportItemName = New System.Windows.Forms.TextBox()
        Me.txtExportItemID = New System.Windows.Forms.TextBox()
        Me.txtExportCatID = New System.Windows.Forms.TextBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.txtExportLocation = New System.Windows.Forms.TextBox()
        Me.btnExportBrowse = New System.Windows.Forms.Button()
        Me.tvDocs = New System.Windows.Forms.TreeView()
        Me.uploadDocument = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ddlServiceContract = New GUI.HintedComboBox()
        Label1 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(68, 129)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(57, 13)
        Label1.TabIndex = 299
        Label1.Text = "File Name:"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(73, 48)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(52, 13)
        Label11.TabIndex = 390
        Label11.Text = "Category:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(39, 102)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(86, 13)
        Label2.TabIndex = 395
        Label2.Text = "Document Type:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(6, 15)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(86, 13)
        Label3.TabIndex = 397
        Label3.Text = "Service Contract"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(52, 22)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(73, 13)
        Label5.TabIndex = 409
        Label5.Text = "Document ID:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(6, 326)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(284, 13)
        Label6.TabIndex = 17
        Label6.Text = "Use Browse Button above or drag a file onto viewer below."
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(12, 12)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(44, 13)
        Label7.TabIndex = 409
        Label7.Text = "Search:"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(6, 69)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(47, 13)
        Label8.TabIndex = 412
        Label8.Text = "Save to:"
        '
        'Label9
        '
        Label9.Location = New System.Drawing.Point(6, 3)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(315, 36)
        Label9.TabIndex = 419
        Label9.Text = "Select an item from list above and click the Export button to save all files sele" & _
    "cted to the folder below."
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(6, 45)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(34, 13)
        Label10.TabIndex = 421
        Label10.Text = "Type:"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(387, 129)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(77, 13)
        Label12.TabIndex = 412
        Label12.Text = "Friendly Name:"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(78, 220)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(47, 13)
        Label13.TabIndex = 414
        Label13.Text = "Entered:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnRotate)
        Me.GroupBox2.Controls.Add(Me.btnDownloadFile)
        Me.GroupBox2.Controls.Add(Label13)
        Me.GroupBox2.Controls.Add(Me.txtEntered)
        Me.GroupBox2.Controls.Add(Label12)
        Me.GroupBox2.Controls.Add(Me.txtFullFileName)
        Me.GroupBox2.Controls.Add(Me.txtFriendlyName)
        Me.GroupBox2.Controls.Add(Me.btnMarkReviewed)
        Me.GroupBox2.Controls.Add(Me.txtReviewedBy)
        Me.GroupBox2.Controls.Add(Me.chkReviewed)
        Me.GroupBox2.Controls.Add(Label6)
        Me.GroupBox2.Controls.Add(Me.chkActiveItemsOnly)
        Me.GroupBox2.Controls.Add(Me.btnExit)
        Me.GroupBox2.Controls.Add(Me.btnNew)
        Me.GroupBox2.Controls.Add(Me.txtDeletedBy)
        Me.GroupBox2.Controls.Add(Me.chkDeleted)
        Me.GroupBox2.Controls.Add(Me.txtOriginalCategoryID)
        Me.GroupBox2.Controls.Add(Label5)
        Me.GroupBox2.Controls.Add(Me.ddlExtraID)
        Me.GroupBox2.Controls.Add(Me.lblExtraId)
        Me.GroupBox2.Controls.Add(Me.ddlSubCategory)
        Me.GroupBox2.Controls.Add(Label2)
        Me.GroupBox2.Controls.Add(Me.btnUpload)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtNotes)
        Me.GroupBox2.Controls.Add(Me.txtDocID)
        Me.GroupBox2.Controls.Add(Me.txtFileType)
        Me.GroupBox2.Controls.Add(Me.ddlCategory)
        Me.GroupBox2.Controls.Add(Label11)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.wbDoc)
        Me.GroupBox2.Controls.Add(Me.btnDelete)
        Me.GroupBox2.Controls.Add(Label1)
        Me.GroupBox2.Controls.Add(Me.txtFileName)
        Me.GroupBox2.Location = New System.Drawing.Point(362, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(773, 586)
        Me.GroupBox2.TabIndex = 393
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Document"
        '
        'btnRotate
        '
        Me.btnRotate.Location = New System.Drawing.Point(293, 296)
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Size = New System.Drawing.Size(65, 26)
        Me.btnRotate.TabIndex = 416
        Me.btnRotate.Text = "Rotate"
        Me.btnRotate.UseVisualStyleBackColor = True
        '
        'btnDownloadFile
        '
        Me.btnDownloadFile.Location = New System.Drawing.Point(364, 297)
        Me.btnDownloadFile.Name = "btnDownloadFile"
        Me.btnDownloadFile.Size = New System.Drawing.Size(70, 25)
        Me.btnDownloadFile.TabIndex = 415
        Me.btnDownloadFile.Text = "Download"
        Me.btnDownloadFile.UseVisualStyleBackColor = True
        '
        'txtEntered
        '
        Me.txtEntered.Enabled = False
        Me.txtEntered.Location = New System.Drawing.Point(131, 217)
        Me.txtEntered.Name = "txtEntered"
        Me.txtEntered.Size = New System.Drawing.Size(607, 20)
        Me.txtEntered.TabIndex = 413
        '
        'txtFriendlyName
        '
        Me.txtFriendlyName.Location = New System.Drawing.Point(470, 126)
        Me.txtFriendlyName.Name = "txtFriendlyName"
        Me.txtFriendlyName.Size = New System.Drawing.Size(268, 20)
        Me.txtFriendlyName.TabIndex = 411
        '
        'btnMarkReviewed
        '
        Me.btnMarkReviewed.Location = New System.Drawing.Point(12, 266)
        Me.btnMarkReviewed.Name = "btnMarkReviewed"
        Me.btnMarkReviewed.Size = New System.Drawing.Size(103, 25)
        Me.btnMarkReviewed.TabIndex = 10
        Me.btnMarkReviewed.Text = "Mark Reviewed"
        Me.btnMarkReviewed.UseVisualStyleBackColor = True
        '
        'txtReviewedBy
        '
        Me.txtReviewedBy.Enabled = False
        Me.txtReviewedBy.Location = New System.Drawing.Point(211, 269)
        Me.txtReviewedBy.Name = "txtReviewedBy"
        Me.txtReviewedBy.Size = New System.Drawing.Size(527, 20)
        Me.txtReviewedBy.TabIndex = 12
        '
        'chkReviewed
        '
        Me.chkReviewed.AutoSize = True
        Me.chkReviewed.Enabled = False
        Me.chkReviewed.Location = New System.Drawing.Point(131, 271)
        Me.chkReviewed.Name = "chkReviewed"
        Me.chkReviewed.Size = New System.Drawing.Size(74, 17)
        Me.chkReviewed.TabIndex = 11
        Me.chkReviewed.Text = "Reviewed"
        Me.chkReviewed.UseVisualStyleBackColor = True
        '
        'chkActiveItemsOnly
        '
        Me.chkActiveItemsOnly.AutoSize = True
        Me.chkActiveItemsOnly.Checked = True
        Me.chkActiveItemsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveItemsOnly.Location = New System.Drawing.Point(440, 22)
        Me.chkActiveItemsOnly.Name = "chkActiveItemsOnly"
        Me.chkActiveItemsOnly.Size = New System.Drawing.Size(185, 17)
        Me.chkActiveItemsOnly.TabIndex = 1
        Me.chkActiveItemsOnly.Text = "Active Drivers/Vehicles/Etc. Only"
        Me.chkActiveItemsOnly.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(668, 297)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 25)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(440, 297)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(70, 25)
        Me.btnNew.TabIndex = 13
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'txtDeletedBy
        '
        Me.txtDeletedBy.Enabled = False
        Me.txtDeletedBy.Location = New System.Drawing.Point(211, 243)
        Me.txtDeletedBy.Name = "txtDeletedBy"
        Me.txtDeletedBy.Size = New System.Drawing.Size(527, 20)
        Me.txtDeletedBy.TabIndex = 9
        '
        'chkDeleted
        '
        Me.chkDeleted.AutoSize = True
        Me.chkDeleted.Location = New System.Drawing.Point(131, 245)
        Me.chkDeleted.Name = "chkDeleted"
        Me.chkDeleted.Size = New System.Drawing.Size(63, 17)
        Me.chkDeleted.TabIndex = 8
        Me.chkDeleted.Text = "Deleted"
        Me.chkDeleted.UseVisualStyleBackColor = True
        '
        'txtOriginalCategoryID
        '
        Me.txtOriginalCategoryID.Location = New System.Drawing.Point(642, 80)
        Me.txtOriginalCategoryID.Name = "txtOriginalCategoryID"
        Me.txtOriginalCategoryID.Size = New System.Drawing.Size(96, 20)
        Me.txtOriginalCategoryID.TabIndex = 410
        Me.txtOriginalCategoryID.Visible = False
        '
        'ddlExtraID
        '
        Me.ddlExtraID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlExtraID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlExtraID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlExtraID.FormattingEnabled = True
        Me.ddlExtraID.Location = New System.Drawing.Point(131, 72)
        Me.ddlExtraID.Name = "ddlExtraID"
        Me.ddlExtraID.Size = New System.Drawing.Size(607, 21)
        Me.ddlExtraID.Strict = True
        Me.ddlExtraID.TabIndex = 4
        Me.ddlExtraID.Visible = False
        '
        'lblExtraId
        '
        Me.lblExtraId.Location = New System.Drawing.Point(6, 72)
        Me.lblExtraId.Name = "lblExtraId"
        Me.lblExtraId.Size = New System.Drawing.Size(119, 18)
        Me.lblExtraId.TabIndex = 407
        Me.lblExtraId.Text = "Item:"
        Me.lblExtraId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblExtraId.Visible = False
        '
        'ddlSubCategory
        '
        Me.ddlSubCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSubCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlSubCategory.FormattingEnabled = True
        Me.ddlSubCategory.Location = New System.Drawing.Point(131, 99)
        Me.ddlSubCategory.Name = "ddlSubCategory"
        Me.ddlSubCategory.Size = New System.Drawing.Size(508, 21)
        Me.ddlSubCategory.Strict = True
        Me.ddlSubCategory.TabIndex = 5
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(670, 19)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(70, 25)
        Me.btnUpload.TabIndex = 2
        Me.btnUpload.Text = "Browse"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(90, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 405
        Me.Label4.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(131, 152)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(607, 59)
        Me.txtNotes.TabIndex = 7
        '
        'txtDocID
        '
        Me.txtDocID.Enabled = False
        Me.txtDocID.Location = New System.Drawing.Point(131, 19)
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.Size = New System.Drawing.Size(102, 20)
        Me.txtDocID.TabIndex = 0
        '
        'txtFileType
        '
        Me.txtFileType.Location = New System.Drawing.Point(642, 54)
        Me.txtFileType.Name = "txtFileType"
        Me.txtFileType.Size = New System.Drawing.Size(96, 20)
        Me.txtFileType.TabIndex = 382
        Me.txtFileType.Visible = False
        '
        'ddlCategory
        '
        Me.ddlCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlCategory.FormattingEnabled = True
        Me.ddlCategory.Location = New System.Drawing.Point(131, 45)
        Me.ddlCategory.Name = "ddlCategory"
        Me.ddlCategory.Size = New System.Drawing.Size(244, 21)
        Me.ddlCategory.Strict = True
        Me.ddlCategory.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(516, 297)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(70, 25)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'wbDoc
        '
        Me.wbDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbDoc.CausesValidation = False
        Me.wbDoc.Location = New System.Drawing.Point(4, 342)
        Me.wbDoc.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDoc.Name = "wbDoc"
        Me.wbDoc.ScriptErrorsSuppressed = True
        Me.wbDoc.Size = New System.Drawing.Size(757, 229)
        Me.wbDoc.TabIndex = 18
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(592, 297)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 25)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(131, 126)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(244, 20)
        Me.txtFileName.TabIndex = 6
        '
        'txtFullFileName
        '
        Me.txtFullFileName.Location = New System.Drawing.Point(645, 106)
        Me.txtFullFileName.Name = "txtFullFileName"
        Me.txtFullFileName.Size = New System.Drawing.Size(87, 20)
        Me.txtFullFileName.TabIndex = 8
        Me.txtFullFileName.Visible = False
        '
        'chkShowDeleted
        '
        Me.chkShowDeleted.AutoSize = True
        Me.chkShowDeleted.Location = New System.Drawing.Point(15, 58)
        Me.chkShowDeleted.Name = "chkShowDeleted"
        Me.chkShowDeleted.Size = New System.Drawing.Size(117, 17)
        Me.chkShowDeleted.TabIndex = 3
        Me.chkShowDeleted.Text = "Show Deleted Files"
        Me.chkShowDeleted.UseVisualStyleBackColor = True
        Me.chkShowDeleted.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.tvDocs)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(347, 586)
        Me.GroupBox1.TabIndex = 392
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Documents"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 427)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(335, 153)
        Me.TabControl1.TabIndex = 410
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtSearch)
        Me.TabPage1.Controls.Add(Me.btnRefresh)
        Me.TabPage1.Controls.Add(Me.chkShowDeleted)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Me.btnExpandAll)
        Me.TabPage1.Controls.Add(Me.btnCollapseAll)
        Me.TabPage1.Controls.Add(Me.chkOnlyDocsToReviewed)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(327, 127)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Filters"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(62, 9)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(135, 20)
        Me.txtSearch.TabIndex = 1
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(206, 91)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(94, 25)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnExpandAll
        '
        Me.btnExpandAll.Location = New System.Drawing.Point(6, 91)
        Me.btnExpandAll.Name = "btnExpandAll"
        Me.btnExpandAll.Size = New System.Drawing.Size(94, 25)
        Me.btnExpandAll.TabIndex = 4
        Me.btnExpandAll.Text = "Expand All"
        Me.btnExpandAll.UseVisualStyleBackColor = True
        '
        'btnCollapseAll
        '
        Me.btnCollapseAll.Location = New System.Drawing.Point(106, 91)
        Me.btnCollapseAll.Name = "btnCollapseAll"
        Me.btnCollapseAll.Size = New System.Drawing.Size(94, 25)
        Me.btnCollapseAll.TabIndex = 5
        Me.btnCollapseAll.Text = "Collapse All"
        Me.btnCollapseAll.UseVisualStyleBackColor = True
        '
        'chkOnlyDocsToReviewed
        '
        Me.chkOnlyDocsToReviewed.AutoSize = True
        Me.chkOnlyDocsToReviewed.Location = New System.Drawing.Point(15, 35)
        Me.chkOnlyDocsToReviewed.Name = "chkOnlyDocsToReviewed"
        Me.chkOnlyDocsToReviewed.Size = New System.Drawing.Size(182, 17)
        Me.chkOnlyDocsToReviewed.TabIndex = 2
        Me.chkOnlyDocsToReviewed.Text = "Only Documents to be Reviewed"
        Me.chkOnlyDocsToReviewed.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtExportType)
        Me.TabPage2.Controls.Add(Label10)
        Me.TabPage2.Controls.Add(Label9)
        Me.TabPage2.Controls.Add(Me.txtExportSubCatID)
        Me.TabPage2.Controls.Add(Me.txtExportCatName)
        Me.TabPage2.Controls.Add(Me.txtExportItemName)
        Me.TabPage2.Controls.Add(Me.txtExportItemID)
        Me.TabPage2.Controls.Add(Me.txtExportCatID)
        Me.TabPage2.Controls.Add(Me.btnExport)
        Me.TabPage2.Controls.Add(Me.txtExportLocation)
        Me.TabPage2.Controls.Add(Label8)
        Me.TabPage2.Controls.Add(Me.btnExportBrowse)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(327, 127)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Export"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtExportType
        '
        Me.txtExportType.Enabled = False
        Me.txtExportType.Location = New System.Drawing.Point(59, 42)
        Me.txtExportType.Name = "txtExportType"
        Me.txtExportType.Size = New System.Drawing.Size(262, 20)
        Me.txtExportType.TabIndex = 420
        '
        'txtExportSubCatID
        '
        Me.txtExportSubCatID.Location = New System.Drawing.Point(251, 95)
        Me.txtExportSubCatID.Name = "txtExportSubCatID"
        Me.txtExportSubCatID.Size = New System.Drawing.Size(22, 20)
        Me.txtExportSubCatID.TabIndex = 418
        Me.txtExportSubCatID.Visible = False
        '
        'txtExportCatName
        '
        Me.txtExportCatName.Location = New System.Drawing.Point(217, 95)
        Me.txtExportCatName.Name = "txtExportCatName"
        Me.txtExportCatName.Size = New System.Drawing.Size(28, 20)
        Me.txtExportCatName.TabIndex = 417
        Me.txtExportCatName.Visible = False
        '
        'txtExportItemName
        '
        Me.txtExportItemName.Location = New System.Drawing.Point(308, 95)
        Me.txtExportItemName.Name = "txtExportItemName"
        Me.txtExportItemName.Size = New System.Drawing.Size(17, 20)
        Me.txtExportItemName.TabIndex = 416
        Me.txtExportItemName.Visible = False
        '
        'txtExportItemID
        '
        Me.txtExportItemID.Location = New System.Drawing.Point(279, 95)
        Me.txtExportItemID.Name = "txtExportItemID"
        Me.txtExportItemID.Size = New System.Drawing.Size(23, 20)
        Me.txtExportItemID.TabIndex = 415
        Me.txtExportItemID.Visible = False
        '
        'txtExportCatID
        '
        Me.txtExportCatID.Location = New System.Drawing.Point(188, 95)
        Me.txtExportCatID.Name = "txtExportCatID"
        Me.txtExportCatID.Size = New System.Drawing.Size(23, 20)
        Me.txtExportCatID.TabIndex = 414
        Me.txtExportCatID.Visible = False
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(130, 92)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(94, 25)
        Me.btnExport.TabIndex = 413
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'txtExportLocation
        '
        Me.txtExportLocation.Location = New System.Drawing.Point(59, 66)
        Me.txtExportLocation.Name = "txtExportLocation"
        Me.txtExportLocation.Size = New System.Drawing.Size(262, 20)
        Me.txtExportLocation.TabIndex = 410
        Me.txtExportLocation.Text = "C:\temp\"
        '
        'btnExportBrowse
        '
        Me.btnExportBrowse.Location = New System.Drawing.Point(30, 92)
        Me.btnExportBrowse.Name = "btnExportBrowse"
        Me.btnExportBrowse.Size = New System.Drawing.Size(94, 25)
        Me.btnExportBrowse.TabIndex = 411
        Me.btnExportBrowse.Text = "Browse"
        Me.btnExportBrowse.UseVisualStyleBackColor = True
        '
        'tvDocs
        '
        Me.tvDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvDocs.Location = New System.Drawing.Point(6, 19)
        Me.tvDocs.Name = "tvDocs"
        Me.tvDocs.Size = New System.Drawing.Size(335, 402)
        Me.tvDocs.TabIndex = 0
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(502, 12)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(128, 17)
        Me.chkActive.TabIndex = 1
        Me.chkActive.Text = "Active Contracts Only"
        Me.chkActive.UseVisualStyleBackColor = True
        Me.chkActive.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ddlServiceContract
        '
        Me.ddlServiceContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlServiceContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlServiceContract.FormattingEnabled = True
        Me.ddlServiceContract.Location = New System.Drawing.Point(98, 12)
        Me.ddlServiceContract.Name = "ddlServiceContract"
        Me.ddlServiceContract.Size = New System.Drawing.Size(379, 21)
        Me.ddlServiceContract.Strict = True
        Me.ddlServiceContract.TabIndex = 0
        '
        'DocumentManagerMain_OBDAVIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1147, 637)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.ddlServiceContract)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DocumentManagerMain_OBDAVIO"
        Me.Text = "Document Manager "
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
