using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class ServiceContractEntry_NewContractSetup_OBDAVIO : global::System.Windows.Forms.UserControl
	{
		private global::System.ComponentModel.IContainer components;

		private global::System.Windows.Forms.CheckBox _chk1;
		private global::System.Windows.Forms.CheckBox _chk2;
		private global::System.Windows.Forms.CheckBox _chk3;
		private global::System.Windows.Forms.CheckBox _chk4;
		private global::System.Windows.Forms.CheckBox _chk5;
		private global::System.Windows.Forms.CheckBox _chk6;
		private global::System.Windows.Forms.CheckBox _chk7;
		private global::System.Windows.Forms.CheckBox _chk8;
		private global::System.Windows.Forms.CheckBox _chk9;
		private global::System.Windows.Forms.CheckBox _chk10;
		private global::System.Windows.Forms.CheckBox _chk11;
		private global::System.Windows.Forms.CheckBox _chk12;
		private global::System.Windows.Forms.CheckBox _chk13;
		private global::System.Windows.Forms.CheckBox _chk14;
		private global::System.Windows.Forms.CheckBox _chk15;
		private global::System.Windows.Forms.CheckBox _chk16;
		private global::System.Windows.Forms.CheckBox _chk17;
		private global::System.Windows.Forms.CheckBox _chk18;
		private global::System.Windows.Forms.CheckBox _chkNA3;
		private global::System.Windows.Forms.CheckBox _chkNA6;
		private global::System.Windows.Forms.CheckBox _chkNA7;
		private global::System.Windows.Forms.CheckBox _chkNA8;
		private global::System.Windows.Forms.CheckBox _chkNA9;
		private global::System.Windows.Forms.CheckBox _chkNA10;
		private global::System.Windows.Forms.CheckBox _chkNA11;
		private global::System.Windows.Forms.CheckBox _chkNA13;
		private global::System.Windows.Forms.CheckBox _chkNA14;
		private global::System.Windows.Forms.CheckBox _chkNA16;
		private global::System.Windows.Forms.CheckBox _chkNA17;
		private global::System.Windows.Forms.CheckBox _chkNA18;
		private PermissionButton _btnSave;
		private HintedComboBox _ddlSetupFeeChanged;
		private HintedComboBox _ddlMonthlyBill;
		private HintedComboBox _ddlClassEntered;
		private HintedComboBox _ddlAddSpecialistLoad;
		private HintedComboBox _ddlChangeContractDate;
		private HintedComboBox _ddlClientConverted;
		private HintedComboBox _ddlFormsAndTemplates;
		private HintedComboBox _ddlScannedSignedCopy;
		private HintedComboBox _ddlElectronicFile;
		private HintedComboBox _ddlCopyOfSignedContract;
		private HintedComboBox _ddlClientGivenAccess;
		private HintedComboBox _ddlReferralFee;
		private HintedComboBox _ddlNewClientWelcomeLetter;
		private HintedComboBox _ddlVerifyDAPool;
		private HintedComboBox _ddlSetupInitialVisit;
		private HintedComboBox _ddlCCFile;
		private HintedComboBox _ddlClientSetupQB;
		private HintedComboBox _ddlOBDAVIOStaffSalesComm;

		//UserControl overrides dispose to clean up the component list.
		[global::System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components is not null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		[global::System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
			GroupBox1 = new global::System.Windows.Forms.GroupBox();
			chkNA10 = new global::System.Windows.Forms.CheckBox();
			chkNA9 = new global::System.Windows.Forms.CheckBox();
			chkNA8 = new global::System.Windows.Forms.CheckBox();
			chkNA7 = new global::System.Windows.Forms.CheckBox();
			chkNA6 = new global::System.Windows.Forms.CheckBox();
			chkNA3 = new global::System.Windows.Forms.CheckBox();
			ddlSetupFeeChanged = new HintedComboBox();
			ddlMonthlyBill = new HintedComboBox();
			ddlClassEntered = new HintedComboBox();
			ddlAddSpecialistLoad = new HintedComboBox();
			ddlChangeContractDate = new HintedComboBox();
			ddlScannedSignedCopy = new HintedComboBox();
			txtBy10 = new global::System.Windows.Forms.TextBox();
			txtBy9 = new global::System.Windows.Forms.TextBox();
			txtBy8 = new global::System.Windows.Forms.TextBox();
			txtBy7 = new global::System.Windows.Forms.TextBox();
			txtBy6 = new global::System.Windows.Forms.TextBox();
			txtBy3 = new global::System.Windows.Forms.TextBox();
			txt10 = new global::System.Windows.Forms.TextBox();
			txt9 = new global::System.Windows.Forms.TextBox();
			txt8 = new global::System.Windows.Forms.TextBox();
			txt7 = new global::System.Windows.Forms.TextBox();
			txt6 = new global::System.Windows.Forms.TextBox();
			txt3 = new global::System.Windows.Forms.TextBox();
			chk10 = new global::System.Windows.Forms.CheckBox();
			chk9 = new global::System.Windows.Forms.CheckBox();
			chk8 = new global::System.Windows.Forms.CheckBox();
			chk7 = new global::System.Windows.Forms.CheckBox();
			chk6 = new global::System.Windows.Forms.CheckBox();
			chk3 = new global::System.Windows.Forms.CheckBox();
			ddlClientConverted = new HintedComboBox();
			ddlFormsAndTemplates = new HintedComboBox();
			ddlElectronicFile = new HintedComboBox();
			ddlCopyOfSignedContract = new HintedComboBox();
			txtBy5 = new global::System.Windows.Forms.TextBox();
			txtBy4 = new global::System.Windows.Forms.TextBox();
			txtBy2 = new global::System.Windows.Forms.TextBox();
			txt5 = new global::System.Windows.Forms.TextBox();
			txt4 = new global::System.Windows.Forms.TextBox();
			txt2 = new global::System.Windows.Forms.TextBox();
			chk5 = new global::System.Windows.Forms.CheckBox();
			chk4 = new global::System.Windows.Forms.CheckBox();
			chk2 = new global::System.Windows.Forms.CheckBox();
			txtBy1 = new global::System.Windows.Forms.TextBox();
			txt1 = new global::System.Windows.Forms.TextBox();
			chk1 = new global::System.Windows.Forms.CheckBox();
			GroupBox2 = new global::System.Windows.Forms.GroupBox();
			chkNA14 = new global::System.Windows.Forms.CheckBox();
			chkNA13 = new global::System.Windows.Forms.CheckBox();
			chkNA11 = new global::System.Windows.Forms.CheckBox();
			ddlReferralFee = new HintedComboBox();
			ddlNewClientWelcomeLetter = new HintedComboBox();
			ddlSetupInitialVisit = new HintedComboBox();
			txtBy14 = new global::System.Windows.Forms.TextBox();
			txtBy13 = new global::System.Windows.Forms.TextBox();
			txtBy11 = new global::System.Windows.Forms.TextBox();
			txt14 = new global::System.Windows.Forms.TextBox();
			txt13 = new global::System.Windows.Forms.TextBox();
			txt11 = new global::System.Windows.Forms.TextBox();
			chk14 = new global::System.Windows.Forms.CheckBox();
			chk13 = new global::System.Windows.Forms.CheckBox();
			chk11 = new global::System.Windows.Forms.CheckBox();
			ddlClientGivenAccess = new HintedComboBox();
			ddlVerifyDAPool = new HintedComboBox();
			txtBy15 = new global::System.Windows.Forms.TextBox();
			txtBy12 = new global::System.Windows.Forms.TextBox();
			txt15 = new global::System.Windows.Forms.TextBox();
			txt12 = new global::System.Windows.Forms.TextBox();
			chk15 = new global::System.Windows.Forms.CheckBox();
			chk12 = new global::System.Windows.Forms.CheckBox();
			GroupBox3 = new global::System.Windows.Forms.GroupBox();
			chkNA18 = new global::System.Windows.Forms.CheckBox();
			chkNA17 = new global::System.Windows.Forms.CheckBox();
			chkNA16 = new global::System.Windows.Forms.CheckBox();
			ddlOBDAVIOStaffSalesComm = new HintedComboBox();
			txtBy18 = new global::System.Windows.Forms.TextBox();
			txt18 = new global::System.Windows.Forms.TextBox();
			chk18 = new global::System.Windows.Forms.CheckBox();
			ddlCCFile = new HintedComboBox();
			ddlClientSetupQB = new HintedComboBox();
			txtBy17 = new global::System.Windows.Forms.TextBox();
			txtBy16 = new global::System.Windows.Forms.TextBox();
			txt17 = new global::System.Windows.Forms.TextBox();
			txt16 = new global::System.Windows.Forms.TextBox();
			chk17 = new global::System.Windows.Forms.CheckBox();
			chk16 = new global::System.Windows.Forms.CheckBox();
			btnSave = new PermissionButton();
			GroupBox1.SuspendLayout();
			GroupBox2.SuspendLayout();
			GroupBox3.SuspendLayout();
			SuspendLayout();
			// 
			// GroupBox1
			// 
			GroupBox1.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			GroupBox1.Controls.Add(chkNA10);
			GroupBox1.Controls.Add(chkNA9);
			GroupBox1.Controls.Add(chkNA8);
			GroupBox1.Controls.Add(chkNA7);
			GroupBox1.Controls.Add(chkNA6);
			GroupBox1.Controls.Add(chkNA3);
			GroupBox1.Controls.Add(ddlSetupFeeChanged);
			GroupBox1.Controls.Add(ddlMonthlyBill);
			GroupBox1.Controls.Add(ddlClassEntered);
			GroupBox1.Controls.Add(ddlAddSpecialistLoad);
			GroupBox1.Controls.Add(ddlChangeContractDate);
			GroupBox1.Controls.Add(ddlScannedSignedCopy);
			GroupBox1.Controls.Add(txtBy10);
			GroupBox1.Controls.Add(txtBy9);
			GroupBox1.Controls.Add(txtBy8);
			GroupBox1.Controls.Add(txtBy7);
			GroupBox1.Controls.Add(txtBy6);
			GroupBox1.Controls.Add(txtBy3);
			GroupBox1.Controls.Add(txt10);
			GroupBox1.Controls.Add(txt9);
			GroupBox1.Controls.Add(txt8);
			GroupBox1.Controls.Add(txt7);
			GroupBox1.Controls.Add(txt6);
			GroupBox1.Controls.Add(txt3);
			GroupBox1.Controls.Add(chk10);
			GroupBox1.Controls.Add(chk9);
			GroupBox1.Controls.Add(chk8);
			GroupBox1.Controls.Add(chk7);
			GroupBox1.Controls.Add(chk6);
			GroupBox1.Controls.Add(chk3);
			GroupBox1.Location = new global::System.Drawing.Point(6, 3);
			GroupBox1.Name = "GroupBox1";
			GroupBox1.Size = new global::System.Drawing.Size(1050, 180);
			GroupBox1.TabIndex = 0;
			GroupBox1.TabStop = false;
			GroupBox1.Text = "Contract Accountability Process:";
			// 
			// chkNA10
			// 
			chkNA10.AutoSize = true;
			chkNA10.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA10.Location = new global::System.Drawing.Point(336, 149);
			chkNA10.Name = "chkNA10";
			chkNA10.Size = new global::System.Drawing.Size(46, 17);
			chkNA10.TabIndex = 506;
			chkNA10.Text = "N/A";
			chkNA10.UseVisualStyleBackColor = true;
			// 
			// chkNA9
			// 
			chkNA9.AutoSize = true;
			chkNA9.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA9.Location = new global::System.Drawing.Point(336, 125);
			chkNA9.Name = "chkNA9";
			chkNA9.Size = new global::System.Drawing.Size(46, 17);
			chkNA9.TabIndex = 505;
			chkNA9.Text = "N/A";
			chkNA9.UseVisualStyleBackColor = true;
			// 
			// chkNA8
			// 
			chkNA8.AutoSize = true;
			chkNA8.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA8.Location = new global::System.Drawing.Point(336, 99);
			chkNA8.Name = "chkNA8";
			chkNA8.Size = new global::System.Drawing.Size(46, 17);
			chkNA8.TabIndex = 504;
			chkNA8.Text = "N/A";
			chkNA8.UseVisualStyleBackColor = true;
			// 
			// chkNA7
			// 
			chkNA7.AutoSize = true;
			chkNA7.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA7.Location = new global::System.Drawing.Point(336, 73);
			chkNA7.Name = "chkNA7";
			chkNA7.Size = new global::System.Drawing.Size(46, 17);
			chkNA7.TabIndex = 503;
			chkNA7.Text = "N/A";
			chkNA7.UseVisualStyleBackColor = true;
			// 
			// chkNA6
			// 
			chkNA6.AutoSize = true;
			chkNA6.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA6.Location = new global::System.Drawing.Point(336, 47);
			chkNA6.Name = "chkNA6";
			chkNA6.Size = new global::System.Drawing.Size(46, 17);
			chkNA6.TabIndex = 502;
			chkNA6.Text = "N/A";
			chkNA6.UseVisualStyleBackColor = true;
			// 
			// chkNA3
			// 
			chkNA3.AutoSize = true;
			chkNA3.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA3.Location = new global::System.Drawing.Point(336, 21);
			chkNA3.Name = "chkNA3";
			chkNA3.Size = new global::System.Drawing.Size(46, 17);
			chkNA3.TabIndex = 501;
			chkNA3.Text = "N/A";
			chkNA3.UseVisualStyleBackColor = true;
			// 
			// ddlSetupFeeChanged
			// 
			ddlSetupFeeChanged.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlSetupFeeChanged.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlSetupFeeChanged.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlSetupFeeChanged.FormattingEnabled = true;
			ddlSetupFeeChanged.Location = new global::System.Drawing.Point(542, 149);
			ddlSetupFeeChanged.Name = "ddlSetupFeeChanged";
			ddlSetupFeeChanged.Size = new global::System.Drawing.Size(247, 21);
			ddlSetupFeeChanged.Strict = true;
			ddlSetupFeeChanged.TabIndex = 500;
			// 
			// ddlMonthlyBill
			// 
			ddlMonthlyBill.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlMonthlyBill.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlMonthlyBill.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlMonthlyBill.FormattingEnabled = true;
			ddlMonthlyBill.Location = new global::System.Drawing.Point(542, 123);
			ddlMonthlyBill.Name = "ddlMonthlyBill";
			ddlMonthlyBill.Size = new global::System.Drawing.Size(247, 21);
			ddlMonthlyBill.Strict = true;
			ddlMonthlyBill.TabIndex = 499;
			// 
			// ddlClassEntered
			// 
			ddlClassEntered.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlClassEntered.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlClassEntered.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlClassEntered.FormattingEnabled = true;
			ddlClassEntered.Location = new global::System.Drawing.Point(542, 97);
			ddlClassEntered.Name = "ddlClassEntered";
			ddlClassEntered.Size = new global::System.Drawing.Size(247, 21);
			ddlClassEntered.Strict = true;
			ddlClassEntered.TabIndex = 498;
			// 
			// ddlAddSpecialistLoad
			// 
			ddlAddSpecialistLoad.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlAddSpecialistLoad.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlAddSpecialistLoad.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlAddSpecialistLoad.FormattingEnabled = true;
			ddlAddSpecialistLoad.Location = new global::System.Drawing.Point(542, 71);
			ddlAddSpecialistLoad.Name = "ddlAddSpecialistLoad";
			ddlAddSpecialistLoad.Size = new global::System.Drawing.Size(247, 21);
			ddlAddSpecialistLoad.Strict = true;
			ddlAddSpecialistLoad.TabIndex = 497;
			// 
			// ddlChangeContractDate
			// 
			ddlChangeContractDate.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlChangeContractDate.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlChangeContractDate.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlChangeContractDate.FormattingEnabled = true;
			ddlChangeContractDate.Location = new global::System.Drawing.Point(542, 45);
			ddlChangeContractDate.Name = "ddlChangeContractDate";
			ddlChangeContractDate.Size = new global::System.Drawing.Size(247, 21);
			ddlChangeContractDate.Strict = true;
			ddlChangeContractDate.TabIndex = 496;
			// 
			// ddlScannedSignedCopy
			// 
			ddlScannedSignedCopy.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlScannedSignedCopy.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlScannedSignedCopy.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlScannedSignedCopy.FormattingEnabled = true;
			ddlScannedSignedCopy.Location = new global::System.Drawing.Point(542, 19);
			ddlScannedSignedCopy.Name = "ddlScannedSignedCopy";
			ddlScannedSignedCopy.Size = new global::System.Drawing.Size(247, 21);
			ddlScannedSignedCopy.Strict = true;
			ddlScannedSignedCopy.TabIndex = 493;
			// 
			// txtBy10
			// 
			txtBy10.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy10.Enabled = false;
			txtBy10.Location = new global::System.Drawing.Point(796, 149);
			txtBy10.Name = "txtBy10";
			txtBy10.Size = new global::System.Drawing.Size(248, 20);
			txtBy10.TabIndex = 29;
			// 
			// txtBy9
			// 
			txtBy9.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy9.Enabled = false;
			txtBy9.Location = new global::System.Drawing.Point(796, 123);
			txtBy9.Name = "txtBy9";
			txtBy9.Size = new global::System.Drawing.Size(248, 20);
			txtBy9.TabIndex = 28;
			// 
			// txtBy8
			// 
			txtBy8.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy8.Enabled = false;
			txtBy8.Location = new global::System.Drawing.Point(796, 97);
			txtBy8.Name = "txtBy8";
			txtBy8.Size = new global::System.Drawing.Size(248, 20);
			txtBy8.TabIndex = 27;
			// 
			// txtBy7
			// 
			txtBy7.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy7.Enabled = false;
			txtBy7.Location = new global::System.Drawing.Point(796, 71);
			txtBy7.Name = "txtBy7";
			txtBy7.Size = new global::System.Drawing.Size(248, 20);
			txtBy7.TabIndex = 26;
			// 
			// txtBy6
			// 
			txtBy6.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy6.Enabled = false;
			txtBy6.Location = new global::System.Drawing.Point(796, 45);
			txtBy6.Name = "txtBy6";
			txtBy6.Size = new global::System.Drawing.Size(248, 20);
			txtBy6.TabIndex = 25;
			// 
			// txtBy3
			// 
			txtBy3.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy3.Enabled = false;
			txtBy3.Location = new global::System.Drawing.Point(795, 19);
			txtBy3.Name = "txtBy3";
			txtBy3.Size = new global::System.Drawing.Size(248, 20);
			txtBy3.TabIndex = 22;
			// 
			// txt10
			// 
			txt10.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt10.Location = new global::System.Drawing.Point(386, 149);
			txt10.MaxLength = 128;
			txt10.Name = "txt10";
			txt10.ReadOnly = true;
			txt10.Size = new global::System.Drawing.Size(150, 20);
			txt10.TabIndex = 20;
			// 
			// txt9
			// 
			txt9.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt9.Location = new global::System.Drawing.Point(386, 123);
			txt9.MaxLength = 128;
			txt9.Name = "txt9";
			txt9.ReadOnly = true;
			txt9.Size = new global::System.Drawing.Size(150, 20);
			txt9.TabIndex = 19;
			// 
			// txt8
			// 
			txt8.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt8.Location = new global::System.Drawing.Point(386, 97);
			txt8.MaxLength = 128;
			txt8.Name = "txt8";
			txt8.ReadOnly = true;
			txt8.Size = new global::System.Drawing.Size(150, 20);
			txt8.TabIndex = 18;
			// 
			// txt7
			// 
			txt7.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt7.Location = new global::System.Drawing.Point(386, 71);
			txt7.MaxLength = 128;
			txt7.Name = "txt7";
			txt7.ReadOnly = true;
			txt7.Size = new global::System.Drawing.Size(150, 20);
			txt7.TabIndex = 17;
			// 
			// txt6
			// 
			txt6.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt6.Location = new global::System.Drawing.Point(386, 45);
			txt6.MaxLength = 128;
			txt6.Name = "txt6";
			txt6.ReadOnly = true;
			txt6.Size = new global::System.Drawing.Size(150, 20);
			txt6.TabIndex = 16;
			// 
			// txt3
			// 
			txt3.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt3.Location = new global::System.Drawing.Point(385, 19);
			txt3.MaxLength = 128;
			txt3.Name = "txt3";
			txt3.ReadOnly = true;
			txt3.Size = new global::System.Drawing.Size(150, 20);
			txt3.TabIndex = 13;
			// 
			// chk10
			// 
			chk10.AutoSize = true;
			chk10.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk10.Location = new global::System.Drawing.Point(207, 151);
			chk10.Name = "chk10";
			chk10.Size = new global::System.Drawing.Size(123, 17);
			chk10.TabIndex = 11;
			chk10.Text = "Set Up Fee Charged";
			chk10.UseVisualStyleBackColor = true;
			// 
			// chk9
			// 
			chk9.AutoSize = true;
			chk9.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk9.Location = new global::System.Drawing.Point(180, 125);
			chk9.Name = "chk9";
			chk9.Size = new global::System.Drawing.Size(150, 17);
			chk9.TabIndex = 10;
			chk9.Text = "CAMS Billing Rate Verified";
			chk9.UseVisualStyleBackColor = true;
			// 
			// chk8
			// 
			chk8.AutoSize = true;
			chk8.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk8.Location = new global::System.Drawing.Point(110, 99);
			chk8.Name = "chk8";
			chk8.Size = new global::System.Drawing.Size(220, 17);
			chk8.TabIndex = 9;
			chk8.Text = "Quickbooks Class Entered On Billing Tab";
			chk8.UseVisualStyleBackColor = true;
			// 
			// chk7
			// 
			chk7.AutoSize = true;
			chk7.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk7.Location = new global::System.Drawing.Point(137, 73);
			chk7.Name = "chk7";
			chk7.Size = new global::System.Drawing.Size(193, 17);
			chk7.TabIndex = 8;
			chk7.Text = "Specialist Load Assignment Verified";
			chk7.UseVisualStyleBackColor = true;
			// 
			// chk6
			// 
			chk6.AutoSize = true;
			chk6.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk6.Location = new global::System.Drawing.Point(188, 47);
			chk6.Name = "chk6";
			chk6.Size = new global::System.Drawing.Size(142, 17);
			chk6.TabIndex = 7;
			chk6.Text = "Billing Start Date Verified";
			chk6.UseVisualStyleBackColor = true;
			// 
			// chk3
			// 
			chk3.AutoSize = true;
			chk3.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk3.Location = new global::System.Drawing.Point(88, 21);
			chk3.Name = "chk3";
			chk3.Size = new global::System.Drawing.Size(242, 17);
			chk3.TabIndex = 4;
			chk3.Text = "Executed Service Agreement Saved in CAMS";
			chk3.UseVisualStyleBackColor = true;
			// 
			// ddlClientConverted
			// 
			ddlClientConverted.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlClientConverted.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlClientConverted.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlClientConverted.FormattingEnabled = true;
			ddlClientConverted.Location = new global::System.Drawing.Point(547, 642);
			ddlClientConverted.Name = "ddlClientConverted";
			ddlClientConverted.Size = new global::System.Drawing.Size(247, 21);
			ddlClientConverted.Strict = true;
			ddlClientConverted.TabIndex = 495;
			ddlClientConverted.Visible = false;
			// 
			// ddlFormsAndTemplates
			// 
			ddlFormsAndTemplates.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlFormsAndTemplates.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlFormsAndTemplates.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlFormsAndTemplates.FormattingEnabled = true;
			ddlFormsAndTemplates.Location = new global::System.Drawing.Point(548, 616);
			ddlFormsAndTemplates.Name = "ddlFormsAndTemplates";
			ddlFormsAndTemplates.Size = new global::System.Drawing.Size(247, 21);
			ddlFormsAndTemplates.Strict = true;
			ddlFormsAndTemplates.TabIndex = 494;
			ddlFormsAndTemplates.Visible = false;
			// 
			// ddlElectronicFile
			// 
			ddlElectronicFile.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlElectronicFile.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlElectronicFile.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlElectronicFile.FormattingEnabled = true;
			ddlElectronicFile.Location = new global::System.Drawing.Point(548, 590);
			ddlElectronicFile.Name = "ddlElectronicFile";
			ddlElectronicFile.Size = new global::System.Drawing.Size(247, 21);
			ddlElectronicFile.Strict = true;
			ddlElectronicFile.TabIndex = 492;
			ddlElectronicFile.Visible = false;
			// 
			// ddlCopyOfSignedContract
			// 
			ddlCopyOfSignedContract.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlCopyOfSignedContract.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlCopyOfSignedContract.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlCopyOfSignedContract.FormattingEnabled = true;
			ddlCopyOfSignedContract.Location = new global::System.Drawing.Point(549, 564);
			ddlCopyOfSignedContract.Name = "ddlCopyOfSignedContract";
			ddlCopyOfSignedContract.Size = new global::System.Drawing.Size(247, 21);
			ddlCopyOfSignedContract.Strict = true;
			ddlCopyOfSignedContract.TabIndex = 491;
			ddlCopyOfSignedContract.Visible = false;
			// 
			// txtBy5
			// 
			txtBy5.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy5.Enabled = false;
			txtBy5.Location = new global::System.Drawing.Point(801, 642);
			txtBy5.Name = "txtBy5";
			txtBy5.Size = new global::System.Drawing.Size(248, 20);
			txtBy5.TabIndex = 24;
			txtBy5.Visible = false;
			// 
			// txtBy4
			// 
			txtBy4.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy4.Enabled = false;
			txtBy4.Location = new global::System.Drawing.Point(801, 616);
			txtBy4.Name = "txtBy4";
			txtBy4.Size = new global::System.Drawing.Size(248, 20);
			txtBy4.TabIndex = 23;
			txtBy4.Visible = false;
			// 
			// txtBy2
			// 
			txtBy2.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy2.Enabled = false;
			txtBy2.Location = new global::System.Drawing.Point(801, 590);
			txtBy2.Name = "txtBy2";
			txtBy2.Size = new global::System.Drawing.Size(248, 20);
			txtBy2.TabIndex = 21;
			txtBy2.Visible = false;
			// 
			// txt5
			// 
			txt5.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt5.Location = new global::System.Drawing.Point(391, 642);
			txt5.MaxLength = 128;
			txt5.Name = "txt5";
			txt5.ReadOnly = true;
			txt5.Size = new global::System.Drawing.Size(150, 20);
			txt5.TabIndex = 15;
			txt5.Visible = false;
			// 
			// txt4
			// 
			txt4.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt4.Location = new global::System.Drawing.Point(391, 616);
			txt4.MaxLength = 128;
			txt4.Name = "txt4";
			txt4.ReadOnly = true;
			txt4.Size = new global::System.Drawing.Size(150, 20);
			txt4.TabIndex = 14;
			txt4.Visible = false;
			// 
			// txt2
			// 
			txt2.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt2.Location = new global::System.Drawing.Point(391, 590);
			txt2.MaxLength = 128;
			txt2.Name = "txt2";
			txt2.ReadOnly = true;
			txt2.Size = new global::System.Drawing.Size(150, 20);
			txt2.TabIndex = 12;
			txt2.Visible = false;
			// 
			// chk5
			// 
			chk5.AutoSize = true;
			chk5.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk5.Location = new global::System.Drawing.Point(182, 644);
			chk5.Name = "chk5";
			chk5.Size = new global::System.Drawing.Size(203, 17);
			chk5.TabIndex = 6;
			chk5.Text = "Client Converted to Contract in CAMS";
			chk5.UseVisualStyleBackColor = true;
			chk5.Visible = false;
			// 
			// chk4
			// 
			chk4.AutoSize = true;
			chk4.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk4.Location = new global::System.Drawing.Point(63, 618);
			chk4.Name = "chk4";
			chk4.Size = new global::System.Drawing.Size(322, 17);
			chk4.TabIndex = 5;
			chk4.Text = "Forms and Templates uploaded to Forms and Templates Folder";
			chk4.UseVisualStyleBackColor = true;
			chk4.Visible = false;
			// 
			// chk2
			// 
			chk2.AutoSize = true;
			chk2.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk2.Location = new global::System.Drawing.Point(98, 592);
			chk2.Name = "chk2";
			chk2.Size = new global::System.Drawing.Size(287, 17);
			chk2.TabIndex = 3;
			chk2.Text = "Electronic File Created in Sharefile using folder template";
			chk2.UseVisualStyleBackColor = true;
			chk2.Visible = false;
			// 
			// txtBy1
			// 
			txtBy1.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy1.Enabled = false;
			txtBy1.Location = new global::System.Drawing.Point(801, 564);
			txtBy1.Name = "txtBy1";
			txtBy1.Size = new global::System.Drawing.Size(248, 20);
			txtBy1.TabIndex = 2;
			txtBy1.Visible = false;
			// 
			// txt1
			// 
			txt1.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt1.Location = new global::System.Drawing.Point(391, 564);
			txt1.MaxLength = 128;
			txt1.Name = "txt1";
			txt1.ReadOnly = true;
			txt1.Size = new global::System.Drawing.Size(150, 20);
			txt1.TabIndex = 1;
			txt1.Visible = false;
			// 
			// chk1
			// 
			chk1.AutoSize = true;
			chk1.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk1.Location = new global::System.Drawing.Point(156, 566);
			chk1.Name = "chk1";
			chk1.Size = new global::System.Drawing.Size(229, 17);
			chk1.TabIndex = 0;
			chk1.Text = "Copy of Signed Contract to Business Office";
			chk1.UseVisualStyleBackColor = true;
			chk1.Visible = false;
			// 
			// GroupBox2
			// 
			GroupBox2.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			GroupBox2.Controls.Add(chkNA14);
			GroupBox2.Controls.Add(chkNA13);
			GroupBox2.Controls.Add(chkNA11);
			GroupBox2.Controls.Add(ddlReferralFee);
			GroupBox2.Controls.Add(ddlNewClientWelcomeLetter);
			GroupBox2.Controls.Add(ddlSetupInitialVisit);
			GroupBox2.Controls.Add(txtBy14);
			GroupBox2.Controls.Add(txtBy13);
			GroupBox2.Controls.Add(txtBy11);
			GroupBox2.Controls.Add(txt14);
			GroupBox2.Controls.Add(txt13);
			GroupBox2.Controls.Add(txt11);
			GroupBox2.Controls.Add(chk14);
			GroupBox2.Controls.Add(chk13);
			GroupBox2.Controls.Add(chk11);
			GroupBox2.Location = new global::System.Drawing.Point(6, 189);
			GroupBox2.Name = "GroupBox2";
			GroupBox2.Size = new global::System.Drawing.Size(1053, 105);
			GroupBox2.TabIndex = 1;
			GroupBox2.TabStop = false;
			GroupBox2.Text = "Customer Service:";
			// 
			// chkNA14
			// 
			chkNA14.AutoSize = true;
			chkNA14.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA14.Location = new global::System.Drawing.Point(336, 73);
			chkNA14.Name = "chkNA14";
			chkNA14.Size = new global::System.Drawing.Size(46, 17);
			chkNA14.TabIndex = 509;
			chkNA14.Text = "N/A";
			chkNA14.UseVisualStyleBackColor = true;
			// 
			// chkNA13
			// 
			chkNA13.AutoSize = true;
			chkNA13.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA13.Location = new global::System.Drawing.Point(336, 47);
			chkNA13.Name = "chkNA13";
			chkNA13.Size = new global::System.Drawing.Size(46, 17);
			chkNA13.TabIndex = 508;
			chkNA13.Text = "N/A";
			chkNA13.UseVisualStyleBackColor = true;
			// 
			// chkNA11
			// 
			chkNA11.AutoSize = true;
			chkNA11.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA11.Location = new global::System.Drawing.Point(336, 21);
			chkNA11.Name = "chkNA11";
			chkNA11.Size = new global::System.Drawing.Size(46, 17);
			chkNA11.TabIndex = 507;
			chkNA11.Text = "N/A";
			chkNA11.UseVisualStyleBackColor = true;
			// 
			// ddlReferralFee
			// 
			ddlReferralFee.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlReferralFee.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlReferralFee.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlReferralFee.FormattingEnabled = true;
			ddlReferralFee.Location = new global::System.Drawing.Point(543, 71);
			ddlReferralFee.Name = "ddlReferralFee";
			ddlReferralFee.Size = new global::System.Drawing.Size(248, 21);
			ddlReferralFee.Strict = true;
			ddlReferralFee.TabIndex = 484;
			// 
			// ddlNewClientWelcomeLetter
			// 
			ddlNewClientWelcomeLetter.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlNewClientWelcomeLetter.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlNewClientWelcomeLetter.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlNewClientWelcomeLetter.FormattingEnabled = true;
			ddlNewClientWelcomeLetter.Location = new global::System.Drawing.Point(543, 45);
			ddlNewClientWelcomeLetter.Name = "ddlNewClientWelcomeLetter";
			ddlNewClientWelcomeLetter.Size = new global::System.Drawing.Size(248, 21);
			ddlNewClientWelcomeLetter.Strict = true;
			ddlNewClientWelcomeLetter.TabIndex = 483;
			// 
			// ddlSetupInitialVisit
			// 
			ddlSetupInitialVisit.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlSetupInitialVisit.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlSetupInitialVisit.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlSetupInitialVisit.FormattingEnabled = true;
			ddlSetupInitialVisit.Location = new global::System.Drawing.Point(544, 19);
			ddlSetupInitialVisit.Name = "ddlSetupInitialVisit";
			ddlSetupInitialVisit.Size = new global::System.Drawing.Size(248, 21);
			ddlSetupInitialVisit.Strict = true;
			ddlSetupInitialVisit.TabIndex = 481;
			// 
			// txtBy14
			// 
			txtBy14.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy14.Enabled = false;
			txtBy14.Location = new global::System.Drawing.Point(798, 71);
			txtBy14.Name = "txtBy14";
			txtBy14.Size = new global::System.Drawing.Size(248, 20);
			txtBy14.TabIndex = 31;
			// 
			// txtBy13
			// 
			txtBy13.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy13.Enabled = false;
			txtBy13.Location = new global::System.Drawing.Point(798, 45);
			txtBy13.Name = "txtBy13";
			txtBy13.Size = new global::System.Drawing.Size(248, 20);
			txtBy13.TabIndex = 30;
			// 
			// txtBy11
			// 
			txtBy11.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy11.Enabled = false;
			txtBy11.Location = new global::System.Drawing.Point(799, 19);
			txtBy11.Name = "txtBy11";
			txtBy11.Size = new global::System.Drawing.Size(248, 20);
			txtBy11.TabIndex = 28;
			// 
			// txt14
			// 
			txt14.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt14.Location = new global::System.Drawing.Point(385, 71);
			txt14.MaxLength = 128;
			txt14.Name = "txt14";
			txt14.ReadOnly = true;
			txt14.Size = new global::System.Drawing.Size(153, 20);
			txt14.TabIndex = 8;
			// 
			// txt13
			// 
			txt13.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt13.Location = new global::System.Drawing.Point(385, 45);
			txt13.MaxLength = 128;
			txt13.Name = "txt13";
			txt13.ReadOnly = true;
			txt13.Size = new global::System.Drawing.Size(153, 20);
			txt13.TabIndex = 7;
			// 
			// txt11
			// 
			txt11.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt11.Location = new global::System.Drawing.Point(386, 19);
			txt11.MaxLength = 128;
			txt11.Name = "txt11";
			txt11.ReadOnly = true;
			txt11.Size = new global::System.Drawing.Size(153, 20);
			txt11.TabIndex = 5;
			// 
			// chk14
			// 
			chk14.AutoSize = true;
			chk14.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk14.Location = new global::System.Drawing.Point(215, 73);
			chk14.Name = "chk14";
			chk14.Size = new global::System.Drawing.Size(114, 17);
			chk14.TabIndex = 3;
			chk14.Text = "Referral Fee Credit";
			chk14.UseVisualStyleBackColor = true;
			// 
			// chk13
			// 
			chk13.AutoSize = true;
			chk13.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk13.Location = new global::System.Drawing.Point(151, 47);
			chk13.Name = "chk13";
			chk13.Size = new global::System.Drawing.Size(178, 17);
			chk13.TabIndex = 2;
			chk13.Text = "New Client Welcome Email Sent";
			chk13.UseVisualStyleBackColor = true;
			// 
			// chk11
			// 
			chk11.AutoSize = true;
			chk11.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk11.Location = new global::System.Drawing.Point(155, 21);
			chk11.Name = "chk11";
			chk11.Size = new global::System.Drawing.Size(175, 17);
			chk11.TabIndex = 0;
			chk11.Text = "New Client Follow-Up (30 Days)";
			chk11.UseVisualStyleBackColor = true;
			// 
			// ddlClientGivenAccess
			// 
			ddlClientGivenAccess.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlClientGivenAccess.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlClientGivenAccess.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlClientGivenAccess.FormattingEnabled = true;
			ddlClientGivenAccess.Location = new global::System.Drawing.Point(546, 694);
			ddlClientGivenAccess.Name = "ddlClientGivenAccess";
			ddlClientGivenAccess.Size = new global::System.Drawing.Size(248, 21);
			ddlClientGivenAccess.Strict = true;
			ddlClientGivenAccess.TabIndex = 485;
			ddlClientGivenAccess.Visible = false;
			// 
			// ddlVerifyDAPool
			// 
			ddlVerifyDAPool.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlVerifyDAPool.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlVerifyDAPool.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlVerifyDAPool.FormattingEnabled = true;
			ddlVerifyDAPool.Location = new global::System.Drawing.Point(546, 668);
			ddlVerifyDAPool.Name = "ddlVerifyDAPool";
			ddlVerifyDAPool.Size = new global::System.Drawing.Size(248, 21);
			ddlVerifyDAPool.Strict = true;
			ddlVerifyDAPool.TabIndex = 482;
			ddlVerifyDAPool.Visible = false;
			// 
			// txtBy15
			// 
			txtBy15.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy15.Enabled = false;
			txtBy15.Location = new global::System.Drawing.Point(801, 694);
			txtBy15.Name = "txtBy15";
			txtBy15.Size = new global::System.Drawing.Size(248, 20);
			txtBy15.TabIndex = 32;
			txtBy15.Visible = false;
			// 
			// txtBy12
			// 
			txtBy12.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy12.Enabled = false;
			txtBy12.Location = new global::System.Drawing.Point(801, 668);
			txtBy12.Name = "txtBy12";
			txtBy12.Size = new global::System.Drawing.Size(248, 20);
			txtBy12.TabIndex = 29;
			txtBy12.Visible = false;
			// 
			// txt15
			// 
			txt15.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt15.Location = new global::System.Drawing.Point(340, 694);
			txt15.MaxLength = 128;
			txt15.Name = "txt15";
			txt15.ReadOnly = true;
			txt15.Size = new global::System.Drawing.Size(201, 20);
			txt15.TabIndex = 9;
			txt15.Visible = false;
			// 
			// txt12
			// 
			txt12.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt12.Location = new global::System.Drawing.Point(340, 668);
			txt12.MaxLength = 128;
			txt12.Name = "txt12";
			txt12.ReadOnly = true;
			txt12.Size = new global::System.Drawing.Size(201, 20);
			txt12.TabIndex = 6;
			txt12.Visible = false;
			// 
			// chk15
			// 
			chk15.AutoSize = true;
			chk15.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk15.Location = new global::System.Drawing.Point(33, 696);
			chk15.Name = "chk15";
			chk15.Size = new global::System.Drawing.Size(301, 17);
			chk15.TabIndex = 4;
			chk15.Text = "Client given access to online files and CAMS (if applicable)";
			chk15.UseVisualStyleBackColor = true;
			chk15.Visible = false;
			// 
			// chk12
			// 
			chk12.AutoSize = true;
			chk12.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk12.Location = new global::System.Drawing.Point(153, 670);
			chk12.Name = "chk12";
			chk12.Size = new global::System.Drawing.Size(181, 17);
			chk12.TabIndex = 1;
			chk12.Text = "JORDAN - Verify D/A pool setup";
			chk12.UseVisualStyleBackColor = true;
			chk12.Visible = false;
			// 
			// GroupBox3
			// 
			GroupBox3.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			GroupBox3.Controls.Add(chkNA18);
			GroupBox3.Controls.Add(chkNA17);
			GroupBox3.Controls.Add(chkNA16);
			GroupBox3.Controls.Add(ddlOBDAVIOStaffSalesComm);
			GroupBox3.Controls.Add(txtBy18);
			GroupBox3.Controls.Add(txt18);
			GroupBox3.Controls.Add(chk18);
			GroupBox3.Controls.Add(ddlCCFile);
			GroupBox3.Controls.Add(ddlClientSetupQB);
			GroupBox3.Controls.Add(txtBy17);
			GroupBox3.Controls.Add(txtBy16);
			GroupBox3.Controls.Add(txt17);
			GroupBox3.Controls.Add(txt16);
			GroupBox3.Controls.Add(chk17);
			GroupBox3.Controls.Add(chk16);
			GroupBox3.Location = new global::System.Drawing.Point(6, 300);
			GroupBox3.Name = "GroupBox3";
			GroupBox3.Size = new global::System.Drawing.Size(1053, 104);
			GroupBox3.TabIndex = 2;
			GroupBox3.TabStop = false;
			GroupBox3.Text = "Financial:";
			// 
			// chkNA18
			// 
			chkNA18.AutoSize = true;
			chkNA18.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA18.Location = new global::System.Drawing.Point(338, 73);
			chkNA18.Name = "chkNA18";
			chkNA18.Size = new global::System.Drawing.Size(46, 17);
			chkNA18.TabIndex = 512;
			chkNA18.Text = "N/A";
			chkNA18.UseVisualStyleBackColor = true;
			// 
			// chkNA17
			// 
			chkNA17.AutoSize = true;
			chkNA17.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA17.Location = new global::System.Drawing.Point(338, 47);
			chkNA17.Name = "chkNA17";
			chkNA17.Size = new global::System.Drawing.Size(46, 17);
			chkNA17.TabIndex = 511;
			chkNA17.Text = "N/A";
			chkNA17.UseVisualStyleBackColor = true;
			// 
			// chkNA16
			// 
			chkNA16.AutoSize = true;
			chkNA16.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chkNA16.Location = new global::System.Drawing.Point(338, 21);
			chkNA16.Name = "chkNA16";
			chkNA16.Size = new global::System.Drawing.Size(46, 17);
			chkNA16.TabIndex = 510;
			chkNA16.Text = "N/A";
			chkNA16.UseVisualStyleBackColor = true;
			// 
			// ddlOBDAVIOStaffSalesComm
			// 
			ddlOBDAVIOStaffSalesComm.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlOBDAVIOStaffSalesComm.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlOBDAVIOStaffSalesComm.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlOBDAVIOStaffSalesComm.FormattingEnabled = true;
			ddlOBDAVIOStaffSalesComm.Location = new global::System.Drawing.Point(545, 71);
			ddlOBDAVIOStaffSalesComm.Name = "ddlOBDAVIOStaffSalesComm";
			ddlOBDAVIOStaffSalesComm.Size = new global::System.Drawing.Size(248, 21);
			ddlOBDAVIOStaffSalesComm.Strict = true;
			ddlOBDAVIOStaffSalesComm.TabIndex = 490;
			// 
			// txtBy18
			// 
			txtBy18.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy18.Enabled = false;
			txtBy18.Location = new global::System.Drawing.Point(799, 71);
			txtBy18.Name = "txtBy18";
			txtBy18.Size = new global::System.Drawing.Size(248, 20);
			txtBy18.TabIndex = 489;
			// 
			// txt18
			// 
			txt18.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt18.Location = new global::System.Drawing.Point(388, 71);
			txt18.MaxLength = 128;
			txt18.Name = "txt18";
			txt18.ReadOnly = true;
			txt18.Size = new global::System.Drawing.Size(150, 20);
			txt18.TabIndex = 488;
			// 
			// chk18
			// 
			chk18.AutoSize = true;
			chk18.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk18.Location = new global::System.Drawing.Point(133, 73);
			chk18.Name = "chk18";
			chk18.Size = new global::System.Drawing.Size(199, 17);
			chk18.TabIndex = 487;
			chk18.Text = "OBDAVIO Staff Sales Commission Entered";
			chk18.UseVisualStyleBackColor = true;
			// 
			// ddlCCFile
			// 
			ddlCCFile.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlCCFile.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlCCFile.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlCCFile.FormattingEnabled = true;
			ddlCCFile.Location = new global::System.Drawing.Point(545, 45);
			ddlCCFile.Name = "ddlCCFile";
			ddlCCFile.Size = new global::System.Drawing.Size(248, 21);
			ddlCCFile.Strict = true;
			ddlCCFile.TabIndex = 486;
			// 
			// ddlClientSetupQB
			// 
			ddlClientSetupQB.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			ddlClientSetupQB.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			ddlClientSetupQB.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
			ddlClientSetupQB.FormattingEnabled = true;
			ddlClientSetupQB.Location = new global::System.Drawing.Point(545, 19);
			ddlClientSetupQB.Name = "ddlClientSetupQB";
			ddlClientSetupQB.Size = new global::System.Drawing.Size(248, 21);
			ddlClientSetupQB.Strict = true;
			ddlClientSetupQB.TabIndex = 485;
			// 
			// txtBy17
			// 
			txtBy17.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy17.Enabled = false;
			txtBy17.Location = new global::System.Drawing.Point(799, 45);
			txtBy17.Name = "txtBy17";
			txtBy17.Size = new global::System.Drawing.Size(248, 20);
			txtBy17.TabIndex = 35;
			// 
			// txtBy16
			// 
			txtBy16.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			txtBy16.Enabled = false;
			txtBy16.Location = new global::System.Drawing.Point(799, 19);
			txtBy16.Name = "txtBy16";
			txtBy16.Size = new global::System.Drawing.Size(248, 20);
			txtBy16.TabIndex = 33;
			// 
			// txt17
			// 
			txt17.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt17.Location = new global::System.Drawing.Point(388, 45);
			txt17.MaxLength = 128;
			txt17.Name = "txt17";
			txt17.ReadOnly = true;
			txt17.Size = new global::System.Drawing.Size(150, 20);
			txt17.TabIndex = 34;
			// 
			// txt16
			// 
			txt16.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
			txt16.Location = new global::System.Drawing.Point(389, 19);
			txt16.MaxLength = 128;
			txt16.Name = "txt16";
			txt16.ReadOnly = true;
			txt16.Size = new global::System.Drawing.Size(149, 20);
			txt16.TabIndex = 33;
			// 
			// chk17
			// 
			chk17.AutoSize = true;
			chk17.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk17.Location = new global::System.Drawing.Point(83, 47);
			chk17.Name = "chk17";
			chk17.Size = new global::System.Drawing.Size(249, 17);
			chk17.TabIndex = 1;
			chk17.Text = "ACH/Credit Card Payment Authorization On File";
			chk17.UseVisualStyleBackColor = true;
			// 
			// chk16
			// 
			chk16.AutoSize = true;
			chk16.CheckAlign = global::System.Drawing.ContentAlignment.MiddleRight;
			chk16.Location = new global::System.Drawing.Point(159, 21);
			chk16.Name = "chk16";
			chk16.Size = new global::System.Drawing.Size(173, 17);
			chk16.TabIndex = 0;
			chk16.Text = "Client Entered Into Quickbooks";
			chk16.UseVisualStyleBackColor = true;
			// 
			// btnSave
			// 
			btnSave.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
			btnSave.HasPermission = true;
			btnSave.Location = new global::System.Drawing.Point(1062, 3);
			btnSave.Name = "btnSave";
			btnSave.Size = new global::System.Drawing.Size(75, 23);
			btnSave.TabIndex = 405;
			btnSave.Text = "Save";
			btnSave.UseVisualStyleBackColor = true;
			// 
			// ServiceContractEntry_NewContractSetup_OBDAVIO
			// 
			AutoScaleDimensions = new global::System.Drawing.SizeF(6F, 13F);
			AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
			Controls.Add(ddlClientGivenAccess);
			Controls.Add(btnSave);
			Controls.Add(GroupBox3);
			Controls.Add(GroupBox2);
			Controls.Add(ddlVerifyDAPool);
			Controls.Add(txtBy15);
			Controls.Add(GroupBox1);
			Controls.Add(txtBy1);
			Controls.Add(ddlClientConverted);
			Controls.Add(txt15);
			Controls.Add(chk1);
			Controls.Add(ddlFormsAndTemplates);
			Controls.Add(txtBy12);
			Controls.Add(txt1);
			Controls.Add(chk15);
			Controls.Add(ddlCopyOfSignedContract);
			Controls.Add(ddlElectronicFile);
			Controls.Add(txtBy2);
			Controls.Add(txt12);
			Controls.Add(chk2);
			Controls.Add(txtBy5);
			Controls.Add(txt2);
			Controls.Add(txtBy4);
			Controls.Add(chk4);
			Controls.Add(chk12);
			Controls.Add(txt4);
			Controls.Add(chk5);
			Controls.Add(txt5);
			Name = "ServiceContractEntry_NewContractSetup_OBDAVIO";
			Size = new global::System.Drawing.Size(1138, 418);
			GroupBox1.ResumeLayout(false);
			GroupBox1.PerformLayout();
			GroupBox2.ResumeLayout(false);
			GroupBox2.PerformLayout();
			GroupBox3.ResumeLayout(false);
			GroupBox3.PerformLayout();
			ResumeLayout(false);
			PerformLayout();
		}

		internal virtual global::System.Windows.Forms.GroupBox GroupBox1 { get; set; }

		internal virtual global::System.Windows.Forms.GroupBox GroupBox2 { get; set; }

		internal virtual global::System.Windows.Forms.GroupBox GroupBox3 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt9 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt8 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt7 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt6 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt5 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt4 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt3 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt2 { get; set; }

		internal virtual global::System.Windows.Forms.CheckBox chk10
		{
			get
			{
				return _chk10;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_10CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk10 is not null)
				{
					_chk10.CheckedChanged -= __chk_10CheckedChangedEventHandler;
					_chk10.CheckedChanged -= valueEventHandler;
				}

				_chk10 = value;
				if (_chk10 is not null)
				{
					_chk10.CheckedChanged += __chk_10CheckedChangedEventHandler;
					_chk10.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk9
		{
			get
			{
				return _chk9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_9CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk9 is not null)
				{
					_chk9.CheckedChanged -= __chk_9CheckedChangedEventHandler;
					_chk9.CheckedChanged -= valueEventHandler;
				}

				_chk9 = value;
				if (_chk9 is not null)
				{
					_chk9.CheckedChanged += __chk_9CheckedChangedEventHandler;
					_chk9.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk8
		{
			get
			{
				return _chk8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_8CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk8 is not null)
				{
					_chk8.CheckedChanged -= __chk_8CheckedChangedEventHandler;
					_chk8.CheckedChanged -= valueEventHandler;
				}

				_chk8 = value;
				if (_chk8 is not null)
				{
					_chk8.CheckedChanged += __chk_8CheckedChangedEventHandler;
					_chk8.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk7
		{
			get
			{
				return _chk7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_7CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk7 is not null)
				{
					_chk7.CheckedChanged -= __chk_7CheckedChangedEventHandler;
					_chk7.CheckedChanged -= valueEventHandler;
				}

				_chk7 = value;
				if (_chk7 is not null)
				{
					_chk7.CheckedChanged += __chk_7CheckedChangedEventHandler;
					_chk7.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk6
		{
			get
			{
				return _chk6;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_6CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk6 is not null)
				{
					_chk6.CheckedChanged -= __chk_6CheckedChangedEventHandler;
					_chk6.CheckedChanged -= valueEventHandler;
				}

				_chk6 = value;
				if (_chk6 is not null)
				{
					_chk6.CheckedChanged += __chk_6CheckedChangedEventHandler;
					_chk6.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk5
		{
			get
			{
				return _chk5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_5CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk5 is not null)
				{
					_chk5.CheckedChanged -= __chk_5CheckedChangedEventHandler;
					_chk5.CheckedChanged -= valueEventHandler;
				}

				_chk5 = value;
				if (_chk5 is not null)
				{
					_chk5.CheckedChanged += __chk_5CheckedChangedEventHandler;
					_chk5.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk4
		{
			get
			{
				return _chk4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_4CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk4 is not null)
				{
					_chk4.CheckedChanged -= __chk_4CheckedChangedEventHandler;
					_chk4.CheckedChanged -= valueEventHandler;
				}

				_chk4 = value;
				if (_chk4 is not null)
				{
					_chk4.CheckedChanged += __chk_4CheckedChangedEventHandler;
					_chk4.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk3
		{
			get
			{
				return _chk3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_3CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler chk3ChkCheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk3 is not null)
				{
					_chk3.CheckedChanged -= __chk_3CheckedChangedEventHandler;
					_chk3.CheckedChanged -= chk3ChkCheckedChangedEventHandler;
					_chk3.CheckedChanged -= valueEventHandler;
				}

				_chk3 = value;
				if (_chk3 is not null)
				{
					_chk3.CheckedChanged += __chk_3CheckedChangedEventHandler;
					_chk3.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk2
		{
			get
			{
				return _chk2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_2CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk2 is not null)
				{
					_chk2.CheckedChanged -= __chk_2CheckedChangedEventHandler;
					_chk2.CheckedChanged -= valueEventHandler;
				}

				_chk2 = value;
				if (_chk2 is not null)
				{
					_chk2.CheckedChanged += __chk_2CheckedChangedEventHandler;
					_chk2.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBy1 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt1 { get; set; }

		internal virtual global::System.Windows.Forms.CheckBox chk1
		{
			get
			{
				return _chk1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_1CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk1 is not null)
				{
					_chk1.CheckedChanged -= __chk_1CheckedChangedEventHandler;
					_chk1.CheckedChanged -= valueEventHandler;
				}

				_chk1 = value;
				if (_chk1 is not null)
				{
					_chk1.CheckedChanged += __chk_1CheckedChangedEventHandler;
					_chk1.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBy10 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy9 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy8 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy7 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy6 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy5 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy4 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy3 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy2 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt10 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy15 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy14 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy13 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy12 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy11 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt15 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt14 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt13 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt12 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt11 { get; set; }

		internal virtual global::System.Windows.Forms.CheckBox chk15
		{
			get
			{
				return _chk15;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_15CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk15 is not null)
				{
					_chk15.CheckedChanged -= __chk_15CheckedChangedEventHandler;
					_chk15.CheckedChanged -= valueEventHandler;
				}

				_chk15 = value;
				if (_chk15 is not null)
				{
					_chk15.CheckedChanged += __chk_15CheckedChangedEventHandler;
					_chk15.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk14
		{
			get
			{
				return _chk14;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_14CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk14 is not null)
				{
					_chk14.CheckedChanged -= __chk_14CheckedChangedEventHandler;
					_chk14.CheckedChanged -= valueEventHandler;
				}

				_chk14 = value;
				if (_chk14 is not null)
				{
					_chk14.CheckedChanged += __chk_14CheckedChangedEventHandler;
					_chk14.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk13
		{
			get
			{
				return _chk13;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_13CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk13 is not null)
				{
					_chk13.CheckedChanged -= __chk_13CheckedChangedEventHandler;
					_chk13.CheckedChanged -= valueEventHandler;
				}

				_chk13 = value;
				if (_chk13 is not null)
				{
					_chk13.CheckedChanged += __chk_13CheckedChangedEventHandler;
					_chk13.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk12
		{
			get
			{
				return _chk12;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_12CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk12 is not null)
				{
					_chk12.CheckedChanged -= __chk_12CheckedChangedEventHandler;
					_chk12.CheckedChanged -= valueEventHandler;
				}

				_chk12 = value;
				if (_chk12 is not null)
				{
					_chk12.CheckedChanged += __chk_12CheckedChangedEventHandler;
					_chk12.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk11
		{
			get
			{
				return _chk11;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_11CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk11 is not null)
				{
					_chk11.CheckedChanged -= __chk_11CheckedChangedEventHandler;
					_chk11.CheckedChanged -= valueEventHandler;
				}

				_chk11 = value;
				if (_chk11 is not null)
				{
					_chk11.CheckedChanged += __chk_11CheckedChangedEventHandler;
					_chk11.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBy17 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txtBy16 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt17 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt16 { get; set; }

		internal virtual global::System.Windows.Forms.CheckBox chk17
		{
			get
			{
				return _chk17;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_17CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk17 is not null)
				{
					_chk17.CheckedChanged -= __chk_17CheckedChangedEventHandler;
					_chk17.CheckedChanged -= valueEventHandler;
				}

				_chk17 = value;
				if (_chk17 is not null)
				{
					_chk17.CheckedChanged += __chk_17CheckedChangedEventHandler;
					_chk17.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk16
		{
			get
			{
				return _chk16;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_16CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk16 is not null)
				{
					_chk16.CheckedChanged -= __chk_16CheckedChangedEventHandler;
					_chk16.CheckedChanged -= valueEventHandler;
				}

				_chk16 = value;
				if (_chk16 is not null)
				{
					_chk16.CheckedChanged += __chk_16CheckedChangedEventHandler;
					_chk16.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual PermissionButton btnSave
		{
			get
			{
				return _btnSave;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = btnSave_Click_1;
				if (_btnSave is not null)
				{
					_btnSave.Click -= valueEventHandler;
				}

				_btnSave = value;
				if (_btnSave is not null)
				{
					_btnSave.Click += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlSetupFeeChanged
		{
			get
			{
				return _ddlSetupFeeChanged;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlSetupFeeChanged_SelectedIndexChanged;
				if (_ddlSetupFeeChanged is not null)
				{
					_ddlSetupFeeChanged.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlSetupFeeChanged = value;
				if (_ddlSetupFeeChanged is not null)
				{
					_ddlSetupFeeChanged.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlMonthlyBill
		{
			get
			{
				return _ddlMonthlyBill;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlMonthlyBill_SelectedIndexChanged;
				if (_ddlMonthlyBill is not null)
				{
					_ddlMonthlyBill.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlMonthlyBill = value;
				if (_ddlMonthlyBill is not null)
				{
					_ddlMonthlyBill.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlClassEntered
		{
			get
			{
				return _ddlClassEntered;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlClassEntered_SelectedIndexChanged;
				if (_ddlClassEntered is not null)
				{
					_ddlClassEntered.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlClassEntered = value;
				if (_ddlClassEntered is not null)
				{
					_ddlClassEntered.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlAddSpecialistLoad
		{
			get
			{
				return _ddlAddSpecialistLoad;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlAddSpecialistLoad_SelectedIndexChanged;
				if (_ddlAddSpecialistLoad is not null)
				{
					_ddlAddSpecialistLoad.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlAddSpecialistLoad = value;
				if (_ddlAddSpecialistLoad is not null)
				{
					_ddlAddSpecialistLoad.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlChangeContractDate
		{
			get
			{
				return _ddlChangeContractDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlChangeContractDate_SelectedIndexChanged;
				if (_ddlChangeContractDate is not null)
				{
					_ddlChangeContractDate.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlChangeContractDate = value;
				if (_ddlChangeContractDate is not null)
				{
					_ddlChangeContractDate.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlClientConverted
		{
			get
			{
				return _ddlClientConverted;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlClientConverted_SelectedIndexChanged;
				if (_ddlClientConverted is not null)
				{
					_ddlClientConverted.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlClientConverted = value;
				if (_ddlClientConverted is not null)
				{
					_ddlClientConverted.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlFormsAndTemplates
		{
			get
			{
				return _ddlFormsAndTemplates;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlFormsAndTemplates_SelectedIndexChanged;
				if (_ddlFormsAndTemplates is not null)
				{
					_ddlFormsAndTemplates.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlFormsAndTemplates = value;
				if (_ddlFormsAndTemplates is not null)
				{
					_ddlFormsAndTemplates.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlScannedSignedCopy
		{
			get
			{
				return _ddlScannedSignedCopy;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlScannedSignedCopy_SelectedIndexChanged;
				if (_ddlScannedSignedCopy is not null)
				{
					_ddlScannedSignedCopy.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlScannedSignedCopy = value;
				if (_ddlScannedSignedCopy is not null)
				{
					_ddlScannedSignedCopy.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlElectronicFile
		{
			get
			{
				return _ddlElectronicFile;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlElectronicFile_SelectedIndexChanged;
				if (_ddlElectronicFile is not null)
				{
					_ddlElectronicFile.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlElectronicFile = value;
				if (_ddlElectronicFile is not null)
				{
					_ddlElectronicFile.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlCopyOfSignedContract
		{
			get
			{
				return _ddlCopyOfSignedContract;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlCopyOfSignedContract_SelectedIndexChanged_1;
				if (_ddlCopyOfSignedContract is not null)
				{
					_ddlCopyOfSignedContract.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlCopyOfSignedContract = value;
				if (_ddlCopyOfSignedContract is not null)
				{
					_ddlCopyOfSignedContract.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlClientGivenAccess
		{
			get
			{
				return _ddlClientGivenAccess;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlClientGivenAccess_SelectedIndexChanged;
				if (_ddlClientGivenAccess is not null)
				{
					_ddlClientGivenAccess.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlClientGivenAccess = value;
				if (_ddlClientGivenAccess is not null)
				{
					_ddlClientGivenAccess.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlReferralFee
		{
			get
			{
				return _ddlReferralFee;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlReferralFee_SelectedIndexChanged;
				if (_ddlReferralFee is not null)
				{
					_ddlReferralFee.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlReferralFee = value;
				if (_ddlReferralFee is not null)
				{
					_ddlReferralFee.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlNewClientWelcomeLetter
		{
			get
			{
				return _ddlNewClientWelcomeLetter;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlNewClientWelcomeLetter_SelectedIndexChanged;
				if (_ddlNewClientWelcomeLetter is not null)
				{
					_ddlNewClientWelcomeLetter.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlNewClientWelcomeLetter = value;
				if (_ddlNewClientWelcomeLetter is not null)
				{
					_ddlNewClientWelcomeLetter.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlVerifyDAPool
		{
			get
			{
				return _ddlVerifyDAPool;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlVerifyDAPool_SelectedIndexChanged;
				if (_ddlVerifyDAPool is not null)
				{
					_ddlVerifyDAPool.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlVerifyDAPool = value;
				if (_ddlVerifyDAPool is not null)
				{
					_ddlVerifyDAPool.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlSetupInitialVisit
		{
			get
			{
				return _ddlSetupInitialVisit;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlSetupInitialVisit_SelectedIndexChanged;
				if (_ddlSetupInitialVisit is not null)
				{
					_ddlSetupInitialVisit.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlSetupInitialVisit = value;
				if (_ddlSetupInitialVisit is not null)
				{
					_ddlSetupInitialVisit.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlCCFile
		{
			get
			{
				return _ddlCCFile;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlCCFile_SelectedIndexChanged;
				if (_ddlCCFile is not null)
				{
					_ddlCCFile.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlCCFile = value;
				if (_ddlCCFile is not null)
				{
					_ddlCCFile.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlClientSetupQB
		{
			get
			{
				return _ddlClientSetupQB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlClientSetupQB_SelectedIndexChanged;
				if (_ddlClientSetupQB is not null)
				{
					_ddlClientSetupQB.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlClientSetupQB = value;
				if (_ddlClientSetupQB is not null)
				{
					_ddlClientSetupQB.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual HintedComboBox ddlOBDAVIOStaffSalesComm
		{
			get
			{
				return _ddlOBDAVIOStaffSalesComm;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler valueEventHandler = ddlOBDAVIOStaffSalesComm_SelectedIndexChanged;
				if (_ddlOBDAVIOStaffSalesComm is not null)
				{
					_ddlOBDAVIOStaffSalesComm.SelectedIndexChanged -= valueEventHandler;
				}

				_ddlOBDAVIOStaffSalesComm = value;
				if (_ddlOBDAVIOStaffSalesComm is not null)
				{
					_ddlOBDAVIOStaffSalesComm.SelectedIndexChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBy18 { get; set; }

		internal virtual global::System.Windows.Forms.TextBox txt18 { get; set; }

		internal virtual global::System.Windows.Forms.CheckBox chk18
		{
			get
			{
				return _chk18;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler __chk_18CheckedChangedEventHandler = (object sender, EventArgs e) => chk_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				global::System.EventHandler valueEventHandler = chk_CheckedChanged;
				if (_chk18 is not null)
				{
					_chk18.CheckedChanged -= __chk_18CheckedChangedEventHandler;
					_chk18.CheckedChanged -= valueEventHandler;
				}

				_chk18 = value;
				if (_chk18 is not null)
				{
					_chk18.CheckedChanged += __chk_18CheckedChangedEventHandler;
					_chk18.CheckedChanged += valueEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA10
		{
			get
			{
				return _chkNA10;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA10 is not null)
				{
					_chkNA10.CheckedChanged -= value__CheckedChangedEventHandler;
				}

				_chkNA10 = value;
				if (_chkNA10 is not null)
				{
					_chkNA10.CheckedChanged += value__CheckedChangedEventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA9
		{
			get
			{
				return _chkNA9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler1 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA9 is not null)
				{
					_chkNA9.CheckedChanged -= value__CheckedChangedEventHandler1;
				}

				_chkNA9 = value;
				if (_chkNA9 is not null)
				{
					_chkNA9.CheckedChanged += value__CheckedChangedEventHandler1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA8
		{
			get
			{
				return _chkNA8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler2 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA8 is not null)
				{
					_chkNA8.CheckedChanged -= value__CheckedChangedEventHandler2;
				}

				_chkNA8 = value;
				if (_chkNA8 is not null)
				{
					_chkNA8.CheckedChanged += value__CheckedChangedEventHandler2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA7
		{
			get
			{
				return _chkNA7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler3 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA7 is not null)
				{
					_chkNA7.CheckedChanged -= value__CheckedChangedEventHandler3;
				}

				_chkNA7 = value;
				if (_chkNA7 is not null)
				{
					_chkNA7.CheckedChanged += value__CheckedChangedEventHandler3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA6
		{
			get
			{
				return _chkNA6;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler4 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA6 is not null)
				{
					_chkNA6.CheckedChanged -= value__CheckedChangedEventHandler4;
				}

				_chkNA6 = value;
				if (_chkNA6 is not null)
				{
					_chkNA6.CheckedChanged += value__CheckedChangedEventHandler4;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA3
		{
			get
			{
				return _chkNA3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler5 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA3 is not null)
				{
					_chkNA3.CheckedChanged -= value__CheckedChangedEventHandler5;
				}

				_chkNA3 = value;
				if (_chkNA3 is not null)
				{
					_chkNA3.CheckedChanged += value__CheckedChangedEventHandler5;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA14
		{
			get
			{
				return _chkNA14;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler6 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA14 is not null)
				{
					_chkNA14.CheckedChanged -= value__CheckedChangedEventHandler6;
				}

				_chkNA14 = value;
				if (_chkNA14 is not null)
				{
					_chkNA14.CheckedChanged += value__CheckedChangedEventHandler6;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA13
		{
			get
			{
				return _chkNA13;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler7 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA13 is not null)
				{
					_chkNA13.CheckedChanged -= value__CheckedChangedEventHandler7;
				}

				_chkNA13 = value;
				if (_chkNA13 is not null)
				{
					_chkNA13.CheckedChanged += value__CheckedChangedEventHandler7;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA11
		{
			get
			{
				return _chkNA11;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler8 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA11 is not null)
				{
					_chkNA11.CheckedChanged -= value__CheckedChangedEventHandler8;
				}

				_chkNA11 = value;
				if (_chkNA11 is not null)
				{
					_chkNA11.CheckedChanged += value__CheckedChangedEventHandler8;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA18
		{
			get
			{
				return _chkNA18;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler9 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA18 is not null)
				{
					_chkNA18.CheckedChanged -= value__CheckedChangedEventHandler9;
				}

				_chkNA18 = value;
				if (_chkNA18 is not null)
				{
					_chkNA18.CheckedChanged += value__CheckedChangedEventHandler9;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA17
		{
			get
			{
				return _chkNA17;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler10 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA17 is not null)
				{
					_chkNA17.CheckedChanged -= value__CheckedChangedEventHandler10;
				}

				_chkNA17 = value;
				if (_chkNA17 is not null)
				{
					_chkNA17.CheckedChanged += value__CheckedChangedEventHandler10;
				}
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkNA16
		{
			get
			{
				return _chkNA16;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value__CheckedChangedEventHandler11 = (object sender, EventArgs e) => chkNA_CheckedChanged((global::System.Windows.Forms.CheckBox)sender, e);
				if (_chkNA16 is not null)
				{
					_chkNA16.CheckedChanged -= value__CheckedChangedEventHandler11;
				}

				_chkNA16 = value;
				if (_chkNA16 is not null)
				{
					_chkNA16.CheckedChanged += value__CheckedChangedEventHandler11;
				}
			}
		}
	}
}
