using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class TrainingMassEntry : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;

		//Form overrides dispose to clean up the component list.
		[System.Diagnostics.DebuggerNonUserCode()]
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

		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
		    System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(TrainingMassEntry));
		    ddlContract = new HintedComboBox();
		    Label1 = new System.Windows.Forms.Label();
		    Label2 = new System.Windows.Forms.Label();
		    clbDrivers = new System.Windows.Forms.CheckedListBox();
		    ddlTrainingTopic = new HintedComboBox();
		    Label3 = new System.Windows.Forms.Label();
		    Label4 = new System.Windows.Forms.Label();
		    txtSpecificTopic = new System.Windows.Forms.TextBox();
		    dtTraining = new System.Windows.Forms.DateTimePicker();
		    Label5 = new System.Windows.Forms.Label();
		    Label6 = new System.Windows.Forms.Label();
		    txtNotes = new System.Windows.Forms.TextBox();
		    btnSelectAll = new System.Windows.Forms.Button();
		    btnSelectNone = new System.Windows.Forms.Button();
		    TextBox3 = new System.Windows.Forms.TextBox();
		    btnProcess = new System.Windows.Forms.Button();
		    btnExit = new System.Windows.Forms.Button();
		    validator = new Validator();
		    ((System.ComponentModel.ISupportInitialize)validator).BeginInit();
		    SuspendLayout();
		    // 
		    // ddlContract
		    // 
		    ddlContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
		    ddlContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
		    ddlContract.FormattingEnabled = true;
		    ddlContract.Location = new System.Drawing.Point(100, 12);
		    ddlContract.Name = "ddlContract";
		    ddlContract.Size = new System.Drawing.Size(248, 21);
		    ddlContract.Strict = true;
		    ddlContract.TabIndex = 0;
		    // 
		    // Label1
		    // 
		    Label1.AutoSize = true;
		    Label1.Location = new System.Drawing.Point(44, 15);
		    Label1.Name = "Label1";
		    Label1.Size = new System.Drawing.Size(50, 13);
		    Label1.TabIndex = 1;
		    Label1.Text = "Contract:";
		    // 
		    // Label2
		    // 
		    Label2.AutoSize = true;
		    Label2.Location = new System.Drawing.Point(12, 42);
		    Label2.Name = "Label2";
		    Label2.Size = new System.Drawing.Size(82, 13);
		    Label2.TabIndex = 2;
		    Label2.Text = "Select Driver(s):";
		    // 
		    // clbDrivers
		    // 
		    clbDrivers.FormattingEnabled = true;
		    clbDrivers.Location = new System.Drawing.Point(100, 39);
		    clbDrivers.Name = "clbDrivers";
		    clbDrivers.Size = new System.Drawing.Size(248, 139);
		    clbDrivers.TabIndex = 3;
		    // 
		    // ddlTrainingTopic
		    // 
		    ddlTrainingTopic.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
		    ddlTrainingTopic.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
		    ddlTrainingTopic.FormattingEnabled = true;
		    ddlTrainingTopic.Location = new System.Drawing.Point(100, 185);
		    ddlTrainingTopic.Name = "ddlTrainingTopic";
		    ddlTrainingTopic.Size = new System.Drawing.Size(248, 21);
		    ddlTrainingTopic.Strict = true;
		    ddlTrainingTopic.TabIndex = 4;
		    // 
		    // Label3
		    // 
		    Label3.AutoSize = true;
		    Label3.Location = new System.Drawing.Point(16, 188);
		    Label3.Name = "Label3";
		    Label3.Size = new System.Drawing.Size(78, 13);
		    Label3.TabIndex = 5;
		    Label3.Text = "Training Topic:";
		    // 
		    // Label4
		    // 
		    Label4.AutoSize = true;
		    Label4.Location = new System.Drawing.Point(16, 215);
		    Label4.Name = "Label4";
		    Label4.Size = new System.Drawing.Size(78, 13);
		    Label4.TabIndex = 6;
		    Label4.Text = "Specific Topic:";
		    // 
		    // txtSpecificTopic
		    // 
		    txtSpecificTopic.Location = new System.Drawing.Point(100, 212);
		    txtSpecificTopic.MaxLength = 250;
		    txtSpecificTopic.Name = "txtSpecificTopic";
		    txtSpecificTopic.Size = new System.Drawing.Size(248, 20);
		    txtSpecificTopic.TabIndex = 7;
		    // 
		    // dtTraining
		    // 
		    dtTraining.Format = System.Windows.Forms.DateTimePickerFormat.Short;
		    dtTraining.Location = new System.Drawing.Point(100, 238);
		    dtTraining.Name = "dtTraining";
		    dtTraining.Size = new System.Drawing.Size(100, 20);
		    dtTraining.TabIndex = 8;
		    // 
		    // Label5
		    // 
		    Label5.AutoSize = true;
		    Label5.Location = new System.Drawing.Point(20, 241);
		    Label5.Name = "Label5";
		    Label5.Size = new System.Drawing.Size(74, 13);
		    Label5.TabIndex = 9;
		    Label5.Text = "Training Date:";
		    // 
		    // Label6
		    // 
		    Label6.AutoSize = true;
		    Label6.Location = new System.Drawing.Point(56, 267);
		    Label6.Name = "Label6";
		    Label6.Size = new System.Drawing.Size(38, 13);
		    Label6.TabIndex = 10;
		    Label6.Text = "Notes:";
		    // 
		    // txtNotes
		    // 
		    txtNotes.Location = new System.Drawing.Point(100, 264);
		    txtNotes.Multiline = true;
		    txtNotes.Name = "txtNotes";
		    txtNotes.Size = new System.Drawing.Size(248, 74);
		    txtNotes.TabIndex = 11;
		    // 
		    // btnSelectAll
		    // 
		    btnSelectAll.Location = new System.Drawing.Point(354, 39);
		    btnSelectAll.Name = "btnSelectAll";
		    btnSelectAll.Size = new System.Drawing.Size(75, 23);
		    btnSelectAll.TabIndex = 12;
		    btnSelectAll.Text = "Select All";
		    btnSelectAll.UseVisualStyleBackColor = true;
		    // 
		    // btnSelectNone
		    // 
		    btnSelectNone.Location = new System.Drawing.Point(354, 68);
		    btnSelectNone.Name = "btnSelectNone";
		    btnSelectNone.Size = new System.Drawing.Size(75, 23);
		    btnSelectNone.TabIndex = 13;
		    btnSelectNone.Text = "Select None";
		    btnSelectNone.UseVisualStyleBackColor = true;
		    // 
		    // TextBox3
		    // 
		    TextBox3.BackColor = System.Drawing.SystemColors.Control;
		    TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None;
		    TextBox3.Location = new System.Drawing.Point(12, 353);
		    TextBox3.Multiline = true;
		    TextBox3.Name = "TextBox3";
		    TextBox3.Size = new System.Drawing.Size(218, 26);
		    TextBox3.TabIndex = 15;
		    TextBox3.Text = "This will add a record for each driver selected with the training information above.";
		    // 
		    // btnProcess
		    // 
		    btnProcess.Enabled = false;
		    btnProcess.Location = new System.Drawing.Point(273, 356);
		    btnProcess.Name = "btnProcess";
		    btnProcess.Size = new System.Drawing.Size(75, 23);
		    btnProcess.TabIndex = 16;
		    btnProcess.Text = "Process";
		    btnProcess.UseVisualStyleBackColor = true;
		    // 
		    // btnExit
		    // 
		    btnExit.Location = new System.Drawing.Point(354, 356);
		    btnExit.Name = "btnExit";
		    btnExit.Size = new System.Drawing.Size(75, 23);
		    btnExit.TabIndex = 17;
		    btnExit.Text = "Exit";
		    btnExit.UseVisualStyleBackColor = true;
		    // 
		    // validator
		    // 
		    validator.ContainerControl = this;
		    // 
		    // TrainingMassEntry
		    // 
		    AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
		    ClientSize = new System.Drawing.Size(441, 391);
		    Controls.Add(btnExit);
		    Controls.Add(btnProcess);
		    Controls.Add(TextBox3);
		    Controls.Add(btnSelectNone);
		    Controls.Add(btnSelectAll);
		    Controls.Add(txtNotes);
		    Controls.Add(Label6);
		    Controls.Add(Label5);
		    Controls.Add(dtTraining);
		    Controls.Add(txtSpecificTopic);
		    Controls.Add(Label4);
		    Controls.Add(Label3);
		    Controls.Add(ddlTrainingTopic);
		    Controls.Add(clbDrivers);
		    Controls.Add(Label2);
		    Controls.Add(Label1);
		    Controls.Add(ddlContract);
		    Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
		    MinimumSize = new System.Drawing.Size(457, 430);
		    Name = "TrainingMassEntry";
		    Text = "Training Mass Entry";
		    ((System.ComponentModel.ISupportInitialize)validator).EndInit();
		    ResumeLayout(false);
		    PerformLayout();
		}

        private HintedComboBox _ddlContract;

        internal virtual HintedComboBox ddlContract
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ddlContract;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler __ddlContract_SelectedIndexChanged = ddlContract_SelectedIndexChanged;

                if (_ddlContract is not null)
                {
                    _ddlContract.SelectedIndexChanged -= __ddlContract_SelectedIndexChanged;
                }

                _ddlContract = value;
                if (_ddlContract is not null)
                {
                    _ddlContract.SelectedIndexChanged += __ddlContract_SelectedIndexChanged;
                }
            }
        }


        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.Label Label1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }


        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }


        private System.Windows.Forms.CheckedListBox _clbDrivers;

        internal virtual System.Windows.Forms.CheckedListBox clbDrivers
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _clbDrivers;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.ItemCheckEventHandler __clbDrivers_ItemCheck = clbDrivers_ItemCheck;

                if (_clbDrivers is not null)
                {
                    _clbDrivers.ItemCheck -= __clbDrivers_ItemCheck;
                }

                _clbDrivers = value;
                if (_clbDrivers is not null)
                {
                    _clbDrivers.ItemCheck += __clbDrivers_ItemCheck;
                }
            }
        }


        private HintedComboBox _ddlTrainingTopic;

        internal virtual HintedComboBox ddlTrainingTopic
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ddlTrainingTopic;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler __ddlTrainingTopic_SelectedIndexChanged = ddlTrainingTopic_SelectedIndexChanged;

                if (_ddlTrainingTopic is not null)
                {
                    _ddlTrainingTopic.SelectedIndexChanged -= __ddlTrainingTopic_SelectedIndexChanged;
                }

                _ddlTrainingTopic = value;
                if (_ddlTrainingTopic is not null)
                {
                    _ddlTrainingTopic.SelectedIndexChanged += __ddlTrainingTopic_SelectedIndexChanged;
                }
            }
        }


        private System.Windows.Forms.Label _Label3;

        internal virtual System.Windows.Forms.Label Label3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }


        private System.Windows.Forms.Label _Label4;

        internal virtual System.Windows.Forms.Label Label4
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }


        private System.Windows.Forms.TextBox _txtSpecificTopic;

        internal virtual System.Windows.Forms.TextBox txtSpecificTopic
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtSpecificTopic;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSpecificTopic = value;
            }
        }


        private System.Windows.Forms.DateTimePicker _dtTraining;

        internal virtual System.Windows.Forms.DateTimePicker dtTraining
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _dtTraining;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _dtTraining = value;
            }
        }


        private System.Windows.Forms.Label _Label5;

        internal virtual System.Windows.Forms.Label Label5
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }


        private System.Windows.Forms.Label _Label6;

        internal virtual System.Windows.Forms.Label Label6
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }


        private System.Windows.Forms.TextBox _txtNotes;

        internal virtual System.Windows.Forms.TextBox txtNotes
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtNotes;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNotes = value;
            }
        }


        private System.Windows.Forms.Button _btnSelectAll;

        internal virtual System.Windows.Forms.Button btnSelectAll
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnSelectAll;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler __btnSelectAll_Click = btnSelectAll_Click;

                if (_btnSelectAll is not null)
                {
                    _btnSelectAll.Click -= __btnSelectAll_Click;
                }

                _btnSelectAll = value;
                if (_btnSelectAll is not null)
                {
                    _btnSelectAll.Click += __btnSelectAll_Click;
                }
            }
        }


        private System.Windows.Forms.Button _btnSelectNone;

        internal virtual System.Windows.Forms.Button btnSelectNone
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnSelectNone;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler __btnSelectNone_Click = btnSelectNone_Click;

                if (_btnSelectNone is not null)
                {
                    _btnSelectNone.Click -= __btnSelectNone_Click;
                }

                _btnSelectNone = value;
                if (_btnSelectNone is not null)
                {
                    _btnSelectNone.Click += __btnSelectNone_Click;
                }
            }
        }


        private System.Windows.Forms.TextBox _TextBox3;

        internal virtual System.Windows.Forms.TextBox TextBox3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _TextBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox3 = value;
            }
        }


        private System.Windows.Forms.Button _btnProcess;

        internal virtual System.Windows.Forms.Button btnProcess
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnProcess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler __btnProcess_Click = btnProcess_Click;

                if (_btnProcess is not null)
                {
                    _btnProcess.Click -= __btnProcess_Click;
                }

                _btnProcess = value;
                if (_btnProcess is not null)
                {
                    _btnProcess.Click += __btnProcess_Click;
                }
            }
        }


        private System.Windows.Forms.Button _btnExit;

        internal virtual System.Windows.Forms.Button btnExit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler __btnExit_Click = btnExit_Click;

                if (_btnExit is not null)
                {
                    _btnExit.Click -= __btnExit_Click;
                }

                _btnExit = value;
                if (_btnExit is not null)
                {
                    _btnExit.Click += __btnExit_Click;
                }
            }
        }


        private Validator _validator;

        internal virtual Validator validator
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _validator;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _validator = value;
            }
        }


        private Logic.Driver.DataEventing __eventsD;

        private Logic.Driver.DataEventing _eventsD
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return __eventsD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                Logic.Driver.DataEventing.CreationEventHandler __eventsD_Creation = _eventsD_Creation;
                Logic.Driver.DataEventing.DeletionEventHandler __eventsD_Deletion = _eventsD_Deletion;
                Logic.Driver.DataEventing.UpdateEventHandler __eventsD_Update = _eventsD_Update;
                if (__eventsD is not null)
                {
                    Logic.Driver.DataEventing.Creation -= __eventsD_Creation;
                    Logic.Driver.DataEventing.Deletion -= __eventsD_Deletion;
                    Logic.Driver.DataEventing.Update -= __eventsD_Update;
                }

                __eventsD = value;
                if (__eventsD is not null)
                {
                    Logic.Driver.DataEventing.Creation += __eventsD_Creation;
                    Logic.Driver.DataEventing.Deletion += __eventsD_Deletion;
                    Logic.Driver.DataEventing.Update += __eventsD_Update;
                }
            }
        }


        private Logic.ServiceContract.DataEventing __eventsSC;

        private Logic.ServiceContract.DataEventing _eventsSC
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return __eventsSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                Logic.ServiceContract.DataEventing.CreationEventHandler __eventsSC_Creation = _eventsSC_Creation;
                Logic.ServiceContract.DataEventing.DeletionEventHandler __eventsSC_Deletion = _eventsSC_Deletion;
                Logic.ServiceContract.DataEventing.UpdateEventHandler __eventsSC_Update = _eventsSC_Update;
                if (__eventsSC is not null)
                {
                    Logic.ServiceContract.DataEventing.Creation -= __eventsSC_Creation;
                    Logic.ServiceContract.DataEventing.Deletion -= __eventsSC_Deletion;
                    Logic.ServiceContract.DataEventing.Update -= __eventsSC_Update;
                }

                __eventsSC = value;
                if (__eventsSC is not null)
                {
                    Logic.ServiceContract.DataEventing.Creation += __eventsSC_Creation;
                    Logic.ServiceContract.DataEventing.Deletion += __eventsSC_Deletion;
                    Logic.ServiceContract.DataEventing.Update += __eventsSC_Update;
                }
            }
        }


        private Logic.TrainingTopic.DataEventing __eventsTT;

        private Logic.TrainingTopic.DataEventing _eventsTT
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return __eventsTT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                Logic.TrainingTopic.DataEventing.CreationEventHandler __eventsTT_Creation = _eventsTT_Creation;
                Logic.TrainingTopic.DataEventing.DeletionEventHandler __eventsTT_Deletion = _eventsTT_Deletion;
                Logic.TrainingTopic.DataEventing.UpdateEventHandler __eventsTT_Update = _eventsTT_Update;
                if (__eventsTT is not null)
                {
                    Logic.TrainingTopic.DataEventing.Creation -= __eventsTT_Creation;
                    Logic.TrainingTopic.DataEventing.Deletion -= __eventsTT_Deletion;
                    Logic.TrainingTopic.DataEventing.Update -= __eventsTT_Update;
                }

                __eventsTT = value;
                if (__eventsTT is not null)
                {
                    Logic.TrainingTopic.DataEventing.Creation += __eventsTT_Creation;
                    Logic.TrainingTopic.DataEventing.Deletion += __eventsTT_Deletion;
                    Logic.TrainingTopic.DataEventing.Update += __eventsTT_Update;
                }
            }
        }
    }
}
