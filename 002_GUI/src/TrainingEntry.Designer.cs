using System;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
	[DesignerGenerated()]
	public partial class TrainingEntry : Form
	{

		//Form overrides dispose to clean up the component list.
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;

		private Validator _validator;
		private TabControl _TabControl1;
		private TabPage _TabPage1;
		private DateTimePicker _dtTrainingQuiz;
		private CheckBox _chkTrainingQuiz;
		private Button _btnExit;
		private Button _btnSave;
		private Button _btnNew;
		private Label _Label10;
		private Label _Label9;
		private Label _lblNotes;
		private CheckBox _chkExpires;
		private Label _lblTrainingDate;
		private Label _lblSpecificTopic;
		private Label _lblTrainingTopic;
		private Label _lblDriverName;
		private Label _Label3;
		private Label _Label2;
		private Label _Label1;
		private TextBox _txtEdited;
		private TextBox _txtEntered;
		private TextBox _txtNotes;
		private DateTimePicker _dtExpires;
		private DateTimePicker _dtTraining;
		private TextBox _txtSpecificTopic;
		private HintedComboBox _ddlTrainingTopic;
		private TextBox _txtDriverName;
		private HintedComboBox _ddlDriver;
		private TextBox _txtTrainingId;
		private TextBox _txtContractId;
		private TabPage _TabPage2;
		private TrainingDocuments _TrainingDocuments1;

		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(TrainingEntry));
			this.validator = new GUI.Validator();
			this.TabControl1 = new System.Windows.Forms.TabControl();
			this.TabPage1 = new System.Windows.Forms.TabPage();
			this.dtTrainingQuiz = new System.Windows.Forms.DateTimePicker();
			this.chkTrainingQuiz = new System.Windows.Forms.CheckBox();
			this.btnExit = new System.Windows.Forms.Button();
			this.btnSave = new System.Windows.Forms.Button();
			this.btnNew = new System.Windows.Forms.Button();
			this.Label10 = new System.Windows.Forms.Label();
			this.Label9 = new System.Windows.Forms.Label();
			this.lblNotes = new System.Windows.Forms.Label();
			this.chkExpires = new System.Windows.Forms.CheckBox();
			this.lblTrainingDate = new System.Windows.Forms.Label();
			this.lblSpecificTopic = new System.Windows.Forms.Label();
			this.lblTrainingTopic = new System.Windows.Forms.Label();
			this.lblDriverName = new System.Windows.Forms.Label();
			this.Label3 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label1 = new System.Windows.Forms.Label();
			this.txtEdited = new System.Windows.Forms.TextBox();
			this.txtEntered = new System.Windows.Forms.TextBox();
			this.txtNotes = new System.Windows.Forms.TextBox();
			this.dtExpires = new System.Windows.Forms.DateTimePicker();
			this.dtTraining = new System.Windows.Forms.DateTimePicker();
			this.txtSpecificTopic = new System.Windows.Forms.TextBox();
			this.ddlTrainingTopic = new GUI.HintedComboBox();
			this.txtDriverName = new System.Windows.Forms.TextBox();
			this.ddlDriver = new GUI.HintedComboBox();
			this.txtTrainingId = new System.Windows.Forms.TextBox();
			this.txtContractId = new System.Windows.Forms.TextBox();
			this.TabPage2 = new System.Windows.Forms.TabPage();
			this.TrainingDocuments1 = new GUI.TrainingDocuments();
			((System.ComponentModel.ISupportInitialize)(this.validator)).BeginInit();
			this.TabControl1.SuspendLayout();
			this.TabPage1.SuspendLayout();
			this.TabPage2.SuspendLayout();
			this.SuspendLayout();
			//
			//validator
			//
			this.validator.ContainerControl = this;
			this.validator.Enabled = true;
			//
			//TabControl1
			//
			this.TabControl1.Controls.Add(this.TabPage1);
			this.TabControl1.Controls.Add(this.TabPage2);
			this.TabControl1.Location = new System.Drawing.Point(12, 12);
			this.TabControl1.Name = "TabControl1";
			this.TabControl1.SelectedIndex = 0;
			this.TabControl1.Size = new System.Drawing.Size(972, 571);
			this.TabControl1.TabIndex = 25;
			//
			//TabPage1
			//
			this.TabPage1.Controls.Add(this.dtTrainingQuiz);
			this.TabPage1.Controls.Add(this.chkTrainingQuiz);
			this.TabPage1.Controls.Add(this.btnExit);
			this.TabPage1.Controls.Add(this.btnSave);
			this.TabPage1.Controls.Add(this.btnNew);
			this.TabPage1.Controls.Add(this.Label10);
			this.TabPage1.Controls.Add(this.Label9);
			this.TabPage1.Controls.Add(this.lblNotes);
			this.TabPage1.Controls.Add(this.chkExpires);
			this.TabPage1.Controls.Add(this.lblTrainingDate);
			this.TabPage1.Controls.Add(this.lblSpecificTopic);
			this.TabPage1.Controls.Add(this.lblTrainingTopic);
			this.TabPage1.Controls.Add(this.lblDriverName);
			this.TabPage1.Controls.Add(this.Label3);
			this.TabPage1.Controls.Add(this.Label2);
			this.TabPage1.Controls.Add(this.Label1);
			this.TabPage1.Controls.Add(this.txtEdited);
			this.TabPage1.Controls.Add(this.txtEntered);
			this.TabPage1.Controls.Add(this.txtNotes);
			this.TabPage1.Controls.Add(this.dtExpires);
			this.TabPage1.Controls.Add(this.dtTraining);
			this.TabPage1.Controls.Add(this.txtSpecificTopic);
			this.TabPage1.Controls.Add(this.ddlTrainingTopic);
			this.TabPage1.Controls.Add(this.txtDriverName);
			this.TabPage1.Controls.Add(this.ddlDriver);
			this.TabPage1.Controls.Add(this.txtTrainingId);
			this.TabPage1.Controls.Add(this.txtContractId);
			this.TabPage1.Location = new System.Drawing.Point(4, 22);
			this.TabPage1.Name = "TabPage1";
			this.TabPage1.Padding = new System.Windows.Forms.Padding(3);
			this.TabPage1.Size = new System.Drawing.Size(964, 545);
			this.TabPage1.TabIndex = 0;
			this.TabPage1.Text = "TrainingEntry";
			this.TabPage1.UseVisualStyleBackColor = true;
			//
			//dtTrainingQuiz
			//
			this.dtTrainingQuiz.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			this.dtTrainingQuiz.Location = new System.Drawing.Point(115, 220);
			this.dtTrainingQuiz.Name = "dtTrainingQuiz";
			this.dtTrainingQuiz.Size = new System.Drawing.Size(100, 20);
			this.dtTrainingQuiz.TabIndex = 88;
			//
			//chkTrainingQuiz
			//
			this.chkTrainingQuiz.AutoSize = true;
			this.chkTrainingQuiz.Location = new System.Drawing.Point(21, 220);
			this.chkTrainingQuiz.Name = "chkTrainingQuiz";
			this.chkTrainingQuiz.Size = new System.Drawing.Size(91, 17);
			this.chkTrainingQuiz.TabIndex = 87;
			this.chkTrainingQuiz.Text = "Training Quiz:";
			this.chkTrainingQuiz.UseVisualStyleBackColor = true;
			//
			//btnExit
			//
			this.btnExit.Anchor = (AnchorStyles.Bottom | AnchorStyles.Right);
			this.btnExit.Location = new System.Drawing.Point(848, 474);
			this.btnExit.Name = "btnExit";
			this.btnExit.Size = new System.Drawing.Size(75, 23);
			this.btnExit.TabIndex = 105;
			this.btnExit.Text = "Exit";
			this.btnExit.UseVisualStyleBackColor = true;
			//
			//btnSave
			//
			this.btnSave.Anchor = (AnchorStyles.Bottom | AnchorStyles.Right);
			this.btnSave.Location = new System.Drawing.Point(767, 474);
			this.btnSave.Name = "btnSave";
			this.btnSave.Size = new System.Drawing.Size(75, 23);
			this.btnSave.TabIndex = 104;
			this.btnSave.Text = "Save";
			this.btnSave.UseVisualStyleBackColor = true;
			//
			//btnNew
			//
			this.btnNew.Anchor = (AnchorStyles.Bottom | AnchorStyles.Right);
			this.btnNew.Location = new System.Drawing.Point(686, 474);
			this.btnNew.Name = "btnNew";
			this.btnNew.Size = new System.Drawing.Size(75, 23);
			this.btnNew.TabIndex = 103;
			this.btnNew.Text = "New";
			this.btnNew.UseVisualStyleBackColor = true;
			//
			//Label10
			//
			this.Label10.Anchor = (AnchorStyles.Bottom | AnchorStyles.Left);
			this.Label10.AutoSize = true;
			this.Label10.Location = new System.Drawing.Point(69, 439);
			this.Label10.Name = "Label10";
			this.Label10.Size = new System.Drawing.Size(40, 13);
			this.Label10.TabIndex = 102;
			this.Label10.Text = "Edited:";
			//
			//Label9
			//
			this.Label9.Anchor = (AnchorStyles.Bottom | AnchorStyles.Left);
			this.Label9.AutoSize = true;
			this.Label9.Location = new System.Drawing.Point(62, 413);
			this.Label9.Name = "Label9";
			this.Label9.Size = new System.Drawing.Size(47, 13);
			this.Label9.TabIndex = 101;
			this.Label9.Text = "Entered:";
			//
			//lblNotes
			//
			this.lblNotes.AutoSize = true;
			this.lblNotes.Location = new System.Drawing.Point(71, 249);
			this.lblNotes.Name = "lblNotes";
			this.lblNotes.Size = new System.Drawing.Size(38, 13);
			this.lblNotes.TabIndex = 100;
			this.lblNotes.Text = "Notes:";
			//
			//chkExpires
			//
			this.chkExpires.AutoSize = true;
			this.chkExpires.Location = new System.Drawing.Point(5, 194);
			this.chkExpires.Name = "chkExpires";
			this.chkExpires.Size = new System.Drawing.Size(104, 17);
			this.chkExpires.TabIndex = 99;
			this.chkExpires.Text = "Training Expires:";
			this.chkExpires.UseVisualStyleBackColor = true;
			//
			//lblTrainingDate
			//
			this.lblTrainingDate.AutoSize = true;
			this.lblTrainingDate.Location = new System.Drawing.Point(35, 171);
			this.lblTrainingDate.Name = "lblTrainingDate";
			this.lblTrainingDate.Size = new System.Drawing.Size(74, 13);
			this.lblTrainingDate.TabIndex = 98;
			this.lblTrainingDate.Text = "Training Date:";
			//
			//lblSpecificTopic
			//
			this.lblSpecificTopic.AutoSize = true;
			this.lblSpecificTopic.Location = new System.Drawing.Point(31, 145);
			this.lblSpecificTopic.Name = "lblSpecificTopic";
			this.lblSpecificTopic.Size = new System.Drawing.Size(78, 13);
			this.lblSpecificTopic.TabIndex = 97;
			this.lblSpecificTopic.Text = "Specific Topic:";
			//
			//lblTrainingTopic
			//
			this.lblTrainingTopic.AutoSize = true;
			this.lblTrainingTopic.Location = new System.Drawing.Point(31, 118);
			this.lblTrainingTopic.Name = "lblTrainingTopic";
			this.lblTrainingTopic.Size = new System.Drawing.Size(78, 13);
			this.lblTrainingTopic.TabIndex = 96;
			this.lblTrainingTopic.Text = "Training Topic:";
			//
			//lblDriverName
			//
			this.lblDriverName.AutoSize = true;
			this.lblDriverName.Location = new System.Drawing.Point(22, 92);
			this.lblDriverName.Name = "lblDriverName";
			this.lblDriverName.Size = new System.Drawing.Size(87, 13);
			this.lblDriverName.TabIndex = 95;
			this.lblDriverName.Text = "Employee Name:";
			//
			//Label3
			//
			this.Label3.AutoSize = true;
			this.Label3.Location = new System.Drawing.Point(71, 65);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(38, 13);
			this.Label3.TabIndex = 94;
			this.Label3.Text = "Driver:";
			//
			//Label2
			//
			this.Label2.AutoSize = true;
			this.Label2.Location = new System.Drawing.Point(47, 39);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(62, 13);
			this.Label2.TabIndex = 93;
			this.Label2.Text = "Training ID:";
			//
			//Label1
			//
			this.Label1.AutoSize = true;
			this.Label1.Location = new System.Drawing.Point(45, 13);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(64, 13);
			this.Label1.TabIndex = 91;
			this.Label1.Text = "Contract ID:";
			//
			//txtEdited
			//
			this.txtEdited.Anchor = (AnchorStyles.Bottom | AnchorStyles.Left);
			this.txtEdited.Enabled = false;
			this.txtEdited.Location = new System.Drawing.Point(115, 436);
			this.txtEdited.Name = "txtEdited";
			this.txtEdited.Size = new System.Drawing.Size(248, 20);
			this.txtEdited.TabIndex = 92;
			//
			//txtEntered
			//
			this.txtEntered.Anchor = (AnchorStyles.Bottom | AnchorStyles.Left);
			this.txtEntered.Enabled = false;
			this.txtEntered.Location = new System.Drawing.Point(115, 410);
			this.txtEntered.Name = "txtEntered";
			this.txtEntered.Size = new System.Drawing.Size(248, 20);
			this.txtEntered.TabIndex = 90;
			//
			//txtNotes
			//
			this.txtNotes.Anchor = (AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
			this.txtNotes.Location = new System.Drawing.Point(115, 246);
			this.txtNotes.Multiline = true;
			this.txtNotes.Name = "txtNotes";
			this.txtNotes.Size = new System.Drawing.Size(808, 158);
			this.txtNotes.TabIndex = 89;
			//
			//dtExpires
			//
			this.dtExpires.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			this.dtExpires.Location = new System.Drawing.Point(115, 194);
			this.dtExpires.Name = "dtExpires";
			this.dtExpires.Size = new System.Drawing.Size(100, 20);
			this.dtExpires.TabIndex = 86;
			//
			//dtTraining
			//
			this.dtTraining.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			this.dtTraining.Location = new System.Drawing.Point(115, 168);
			this.dtTraining.Name = "dtTraining";
			this.dtTraining.Size = new System.Drawing.Size(100, 20);
			this.dtTraining.TabIndex = 85;
			//
			//txtSpecificTopic
			//
			this.txtSpecificTopic.Location = new System.Drawing.Point(115, 142);
			this.txtSpecificTopic.MaxLength = 250;
			this.txtSpecificTopic.Name = "txtSpecificTopic";
			this.txtSpecificTopic.Size = new System.Drawing.Size(248, 20);
			this.txtSpecificTopic.TabIndex = 84;
			//
			//ddlTrainingTopic
			//
			this.ddlTrainingTopic.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			this.ddlTrainingTopic.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.ddlTrainingTopic.FormattingEnabled = true;
			this.ddlTrainingTopic.Location = new System.Drawing.Point(115, 115);
			this.ddlTrainingTopic.Name = "ddlTrainingTopic";
			this.ddlTrainingTopic.Size = new System.Drawing.Size(248, 21);
			this.ddlTrainingTopic.Strict = true;
			this.ddlTrainingTopic.TabIndex = 83;
			//
			//txtDriverName
			//
			this.txtDriverName.Location = new System.Drawing.Point(115, 89);
			this.txtDriverName.MaxLength = 250;
			this.txtDriverName.Name = "txtDriverName";
			this.txtDriverName.Size = new System.Drawing.Size(248, 20);
			this.txtDriverName.TabIndex = 82;
			//
			//ddlDriver
			//
			this.ddlDriver.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
			this.ddlDriver.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.ddlDriver.FormattingEnabled = true;
			this.ddlDriver.Location = new System.Drawing.Point(115, 62);
			this.ddlDriver.Name = "ddlDriver";
			this.ddlDriver.Size = new System.Drawing.Size(248, 21);
			this.ddlDriver.Strict = true;
			this.ddlDriver.TabIndex = 81;
			//
			//txtTrainingId
			//
			this.txtTrainingId.Enabled = false;
			this.txtTrainingId.Location = new System.Drawing.Point(115, 36);
			this.txtTrainingId.Name = "txtTrainingId";
			this.txtTrainingId.Size = new System.Drawing.Size(100, 20);
			this.txtTrainingId.TabIndex = 80;
			//
			//txtContractId
			//
			this.txtContractId.Enabled = false;
			this.txtContractId.Location = new System.Drawing.Point(115, 10);
			this.txtContractId.Name = "txtContractId";
			this.txtContractId.Size = new System.Drawing.Size(100, 20);
			this.txtContractId.TabIndex = 79;
			//
			//TabPage2
			//
			this.TabPage2.Controls.Add(this.TrainingDocuments1);
			this.TabPage2.Location = new System.Drawing.Point(4, 22);
			this.TabPage2.Name = "TabPage2";
			this.TabPage2.Padding = new System.Windows.Forms.Padding(3);
			this.TabPage2.Size = new System.Drawing.Size(964, 545);
			this.TabPage2.TabIndex = 1;
			this.TabPage2.Text = "Documents";
			this.TabPage2.UseVisualStyleBackColor = true;
			//
			//TrainingDocuments1
			//
			this.TrainingDocuments1.Anchor = (AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
			this.TrainingDocuments1.Location = new System.Drawing.Point(6, 6);
			this.TrainingDocuments1.Name = "TrainingDocuments1";
			this.TrainingDocuments1.Size = new System.Drawing.Size(975, 546);
			this.TrainingDocuments1.TabIndex = 0;
			//
			//TrainingEntry
			//
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			this.ClientSize = new System.Drawing.Size(996, 593);
			this.Controls.Add(this.TabControl1);
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MinimumSize = new System.Drawing.Size(398, 466);
			this.Name = "TrainingEntry";
			this.Text = "Training Entry/Edit";
			((System.ComponentModel.ISupportInitialize)(this.validator)).EndInit();
			this.TabControl1.ResumeLayout(false);
			this.TabPage1.ResumeLayout(false);
			this.TabPage1.PerformLayout();
			this.TabPage2.ResumeLayout(false);
			this.ResumeLayout(false);

		}

		internal virtual Validator validator
		{
			get { return _validator; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _validator = value; }
		}
		internal virtual TabControl TabControl1
		{
			get { return _TabControl1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabControl1 = value; }
		}
		internal virtual TabPage TabPage1
		{
			get { return _TabPage1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage1 = value; }
		}
		internal virtual DateTimePicker dtTrainingQuiz
		{
			get { return _dtTrainingQuiz; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _dtTrainingQuiz = value; }
		}
		internal virtual CheckBox chkTrainingQuiz
		{
			get { return _chkTrainingQuiz; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_CheckedChanged = (sender, e) => chkTrainingQuiz_CheckedChanged();
				if (_chkTrainingQuiz != null)
				{
					_chkTrainingQuiz.CheckedChanged -= value_CheckedChanged;
				}

				_chkTrainingQuiz = value;
				if (_chkTrainingQuiz != null)
				{
					_chkTrainingQuiz.CheckedChanged += value_CheckedChanged;
				}

			}
		}
		internal virtual Button btnExit
		{
			get { return _btnExit; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = btnExit_Click;
				if (_btnExit != null)
				{
					_btnExit.Click -= value_Click;
				}

				_btnExit = value;
				if (_btnExit != null)
				{
					_btnExit.Click += value_Click;
				}

			}
		}
		internal virtual Button btnSave
		{
			get { return _btnSave; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = btnSave_Click;
				if (_btnSave != null)
				{
					_btnSave.Click -= value_Click;
				}

				_btnSave = value;
				if (_btnSave != null)
				{
					_btnSave.Click += value_Click;
				}

			}
		}
		internal virtual Button btnNew
		{
			get { return _btnNew; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = btnNew_Click;
				if (_btnNew != null)
				{
					_btnNew.Click -= value_Click;
				}

				_btnNew = value;
				if (_btnNew != null)
				{
					_btnNew.Click += value_Click;
				}

			}
		}
		internal virtual Label Label10
		{
			get { return _Label10; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label10 = value; }
		}
		internal virtual Label Label9
		{
			get { return _Label9; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label9 = value; }
		}
		internal virtual Label lblNotes
		{
			get { return _lblNotes; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblNotes = value; }
		}
		internal virtual CheckBox chkExpires
		{
			get { return _chkExpires; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_CheckedChanged = chkExpires_CheckedChanged;
				if (_chkExpires != null)
				{
					_chkExpires.CheckedChanged -= value_CheckedChanged;
				}

				_chkExpires = value;
				if (_chkExpires != null)
				{
					_chkExpires.CheckedChanged += value_CheckedChanged;
				}

			}
		}
		internal virtual Label lblTrainingDate
		{
			get { return _lblTrainingDate; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblTrainingDate = value; }
		}
		internal virtual Label lblSpecificTopic
		{
			get { return _lblSpecificTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblSpecificTopic = value; }
		}
		internal virtual Label lblTrainingTopic
		{
			get { return _lblTrainingTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblTrainingTopic = value; }
		}
		internal virtual Label lblDriverName
		{
			get { return _lblDriverName; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblDriverName = value; }
		}
		internal virtual Label Label3
		{
			get { return _Label3; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label3 = value; }
		}
		internal virtual Label Label2
		{
			get { return _Label2; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label2 = value; }
		}
		internal virtual Label Label1
		{
			get { return _Label1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label1 = value; }
		}
		internal virtual TextBox txtEdited
		{
			get { return _txtEdited; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtEdited = value; }
		}
		internal virtual TextBox txtEntered
		{
			get { return _txtEntered; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtEntered = value; }
		}
		internal virtual TextBox txtNotes
		{
			get { return _txtNotes; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtNotes = value; }
		}
		internal virtual DateTimePicker dtExpires
		{
			get { return _dtExpires; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _dtExpires = value; }
		}
		internal virtual DateTimePicker dtTraining
		{
			get { return _dtTraining; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_ValueChanged = (sender, e) => dtTraining_();
				if (_dtTraining != null)
				{
					_dtTraining.ValueChanged -= value_ValueChanged;
				}

				_dtTraining = value;
				if (_dtTraining != null)
				{
					_dtTraining.ValueChanged += value_ValueChanged;
				}

			}
		}
		internal virtual TextBox txtSpecificTopic
		{
			get { return _txtSpecificTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtSpecificTopic = value; }
		}
		internal virtual HintedComboBox ddlTrainingTopic
		{
			get { return _ddlTrainingTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_SelectedIndexChanged = ddlTrainingTopic_SelectedIndexChanged;
				if (_ddlTrainingTopic != null)
				{
					_ddlTrainingTopic.SelectedIndexChanged -= value_SelectedIndexChanged;
				}

				_ddlTrainingTopic = value;
				if (_ddlTrainingTopic != null)
				{
					_ddlTrainingTopic.SelectedIndexChanged += value_SelectedIndexChanged;
				}

			}
		}
		internal virtual TextBox txtDriverName
		{
			get { return _txtDriverName; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_TextChanged = txtDriver_TextChanged;
				if (_txtDriverName != null)
				{
					_txtDriverName.TextChanged -= value_TextChanged;
				}

				_txtDriverName = value;
				if (_txtDriverName != null)
				{
					_txtDriverName.TextChanged += value_TextChanged;
				}

			}
		}
		internal virtual HintedComboBox ddlDriver
		{
			get { return _ddlDriver; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_SelectedIndexChanged = ddlDriver_SelectedIndexChanged;
				if (_ddlDriver != null)
				{
					_ddlDriver.SelectedIndexChanged -= value_SelectedIndexChanged;
				}

				_ddlDriver = value;
				if (_ddlDriver != null)
				{
					_ddlDriver.SelectedIndexChanged += value_SelectedIndexChanged;
				}

			}
		}
		internal virtual TextBox txtTrainingId
		{
			get { return _txtTrainingId; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTrainingId = value; }
		}
		internal virtual TextBox txtContractId
		{
			get { return _txtContractId; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtContractId = value; }
		}
		internal virtual TabPage TabPage2
		{
			get { return _TabPage2; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage2 = value; }
		}
		internal virtual TrainingDocuments TrainingDocuments1
		{
			get { return _TrainingDocuments1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TrainingDocuments1 = value; }
		}
	}
}
