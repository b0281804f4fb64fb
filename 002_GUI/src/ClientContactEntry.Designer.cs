using Microsoft.VisualBasic.CompilerServices;
namespace GUI

{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ClientContactEntry : global::System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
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

        private global::System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ClientContactEntry));
            tabs = new System.Windows.Forms.TabControl();
            tabContactInfo = new System.Windows.Forms.TabPage();
            tabContactInfo_Contents = new ClientContactEntry_ContactInfo();
            tabTaskInfo = new System.Windows.Forms.TabPage();
            tabTaskInfo_Contents = new ClientContactEntry_TaskInfo();
            TabPage1 = new System.Windows.Forms.TabPage();
            validator = new Validator();
            btnExit = new System.Windows.Forms.Button();
            btnSave = new System.Windows.Forms.Button();
            btnNew = new System.Windows.Forms.Button();
            btnPrint = new System.Windows.Forms.Button();
            ClientContactDocuments1 = new ClientContactDocuments();
            tabs.SuspendLayout();
            tabContactInfo.SuspendLayout();
            tabTaskInfo.SuspendLayout();
            TabPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)validator).BeginInit();
            SuspendLayout();
            // 
            // tabs
            // 
            tabs.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            tabs.Controls.Add(tabContactInfo);
            tabs.Controls.Add(tabTaskInfo);
            tabs.Controls.Add(TabPage1);
            tabs.Location = new System.Drawing.Point(12, 12);
            tabs.Name = "tabs";
            tabs.SelectedIndex = 0;
            tabs.Size = new System.Drawing.Size(984, 490);
            tabs.TabIndex = 0;
            // 
            // tabContactInfo
            // 
            tabContactInfo.Controls.Add(tabContactInfo_Contents);
            tabContactInfo.Location = new System.Drawing.Point(4, 22);
            tabContactInfo.Name = "tabContactInfo";
            tabContactInfo.Padding = new System.Windows.Forms.Padding(3);
            tabContactInfo.Size = new System.Drawing.Size(976, 464);
            tabContactInfo.TabIndex = 0;
            tabContactInfo.Text = "Contact Info";
            tabContactInfo.UseVisualStyleBackColor = true;
            // 
            // tabContactInfo_Contents
            // 
            tabContactInfo_Contents.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            tabContactInfo_Contents.hasChanged = false;
            tabContactInfo_Contents.Location = new System.Drawing.Point(3, 6);
            tabContactInfo_Contents.Name = "tabContactInfo_Contents";
            tabContactInfo_Contents.onValidChanged = null;
            tabContactInfo_Contents.Size = new System.Drawing.Size(967, 455);
            tabContactInfo_Contents.TabIndex = 0;
            // 
            // tabTaskInfo
            // 
            tabTaskInfo.Controls.Add(tabTaskInfo_Contents);
            tabTaskInfo.Location = new System.Drawing.Point(4, 22);
            tabTaskInfo.Name = "tabTaskInfo";
            tabTaskInfo.Padding = new System.Windows.Forms.Padding(3);
            tabTaskInfo.Size = new System.Drawing.Size(976, 464);
            tabTaskInfo.TabIndex = 1;
            tabTaskInfo.Text = "Billing";
            tabTaskInfo.UseVisualStyleBackColor = true;
            // 
            // tabTaskInfo_Contents
            // 
            tabTaskInfo_Contents._taskDeletions = (System.Collections.Generic.List<int>)resources.GetObject("tabTaskInfo_Contents._taskDeletions");
            tabTaskInfo_Contents.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            tabTaskInfo_Contents.hasChanged = false;
            tabTaskInfo_Contents.Location = new System.Drawing.Point(6, 6);
            tabTaskInfo_Contents.Name = "tabTaskInfo_Contents";
            tabTaskInfo_Contents.Size = new System.Drawing.Size(964, 455);
            tabTaskInfo_Contents.TabIndex = 0;
            tabTaskInfo_Contents.taskUpdates = (System.Collections.Generic.HashSet<string>)resources.GetObject("tabTaskInfo_Contents.taskUpdates");
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(ClientContactDocuments1);
            TabPage1.Location = new System.Drawing.Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Size = new System.Drawing.Size(976, 464);
            TabPage1.TabIndex = 2;
            TabPage1.Text = "Documents";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            btnExit.Location = new System.Drawing.Point(921, 514);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 36;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnSave
            // 
            btnSave.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            btnSave.Location = new System.Drawing.Point(840, 514);
            btnSave.Name = "btnSave";
            btnSave.Size = new System.Drawing.Size(75, 23);
            btnSave.TabIndex = 35;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // btnNew
            // 
            btnNew.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            btnNew.Location = new System.Drawing.Point(759, 514);
            btnNew.Name = "btnNew";
            btnNew.Size = new System.Drawing.Size(75, 23);
            btnNew.TabIndex = 34;
            btnNew.Text = "New";
            btnNew.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            btnPrint.Location = new System.Drawing.Point(678, 514);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 33;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // ClientContactDocuments1
            // 
            ClientContactDocuments1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            ClientContactDocuments1.Location = new System.Drawing.Point(3, 3);
            ClientContactDocuments1.Name = "ClientContactDocuments1";
            ClientContactDocuments1.Size = new System.Drawing.Size(973, 458);
            ClientContactDocuments1.TabIndex = 0;
            // 
            // ClientContactEntry
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(1008, 549);
            Controls.Add(btnExit);
            Controls.Add(btnSave);
            Controls.Add(btnNew);
            Controls.Add(btnPrint);
            Controls.Add(tabs);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MinimumSize = new System.Drawing.Size(540, 588);
            Name = "ClientContactEntry";
            Text = "Client Contact Entry/Edit";
            tabs.ResumeLayout(false);
            tabContactInfo.ResumeLayout(false);
            tabTaskInfo.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)validator).EndInit();
            ResumeLayout(false);
        }

        internal virtual global::System.Windows.Forms.TabControl tabs { get => _tabs; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _tabs = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("tabs")]
        private global::System.Windows.Forms.TabControl _tabs;
        internal virtual global::System.Windows.Forms.TabPage tabContactInfo { get => _tabContactInfo; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _tabContactInfo = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("tabContactInfo")]
        private global::System.Windows.Forms.TabPage _tabContactInfo;
        internal virtual global::System.Windows.Forms.TabPage tabTaskInfo { get => _tabTaskInfo; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _tabTaskInfo = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("tabTaskInfo")]
        private global::System.Windows.Forms.TabPage _tabTaskInfo;
        internal virtual ClientContactEntry_ContactInfo tabContactInfo_Contents { get => _tabContactInfo_Contents; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _tabContactInfo_Contents = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("tabContactInfo_Contents")]
        private ClientContactEntry_ContactInfo _tabContactInfo_Contents;
        internal virtual ClientContactEntry_TaskInfo tabTaskInfo_Contents { get => _tabTaskInfo_Contents; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _tabTaskInfo_Contents = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("tabTaskInfo_Contents")]
        private ClientContactEntry_TaskInfo _tabTaskInfo_Contents;
        internal virtual Validator validator { get => _validator; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _validator = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("validator")]
        private Validator _validator;
        internal virtual global::System.Windows.Forms.Button btnExit
        {
            get => _btnExit;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(btnExit_Click);
                if (_btnExit is object)
                {
                    _btnExit.Click -= eventHandler;
                }

                _btnExit = value;
                if (_btnExit is object)
                {
                    _btnExit.Click += eventHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnExit")]
        private global::System.Windows.Forms.Button _btnExit;
        internal virtual global::System.Windows.Forms.Button btnSave
        {
            get => _btnSave;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(btnSave_Click);
                if (_btnSave is object)
                {
                    _btnSave.Click -= eventHandler;
                }

                _btnSave = value;
                if (_btnSave is object)
                {
                    _btnSave.Click += eventHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSave")]
        private global::System.Windows.Forms.Button _btnSave;
        internal virtual global::System.Windows.Forms.Button btnNew
        {
            get => _btnNew;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(btnNew_Click);
                if (_btnNew is object)
                {
                    _btnNew.Click -= eventHandler;
                }

                _btnNew = value;
                if (_btnNew is object)
                {
                    _btnNew.Click += eventHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnNew")]
        private global::System.Windows.Forms.Button _btnNew;
        internal virtual global::System.Windows.Forms.Button btnPrint
        {
            get => _btnPrint;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(btnPrint_Click);
                if (_btnPrint is object)
                {
                    _btnPrint.Click -= eventHandler;
                }

                _btnPrint = value;
                if (_btnPrint is object)
                {
                    _btnPrint.Click += eventHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnPrint")]
        private global::System.Windows.Forms.Button _btnPrint;
        internal virtual global::System.Windows.Forms.TabPage TabPage1 { get => _TabPage1; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _TabPage1 = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage1")]
        private global::System.Windows.Forms.TabPage _TabPage1;
        internal virtual ClientContactDocuments ClientContactDocuments1 { get => _ClientContactDocuments1; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ClientContactDocuments1 = value; }

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("ClientContactDocuments1")]
        private ClientContactDocuments _ClientContactDocuments1;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private OnChangeDelegate _onChange;

        public OnChangeDelegate onChange
        {
            get
            {
                return _onChange;
            }

            set
            {
                _onChange = value;
            }
        }
    }
}
