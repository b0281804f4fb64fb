namespace GUI;

[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
public partial class ClientContactDocuments : System.Windows.Forms.UserControl
{
    //UserControl overrides dispose to clean up the component list.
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

    //Required by the Windows Form Designer
    private System.ComponentModel.IContainer components;

    //NOTE: The following procedure is required by the Windows Form Designer
    //It can be modified using the Windows Form Designer.  
    //Do not modify it using the code editor.
    [System.Diagnostics.DebuggerStepThrough()]
    private void InitializeComponent()
    {
        this.txtDocID = new System.Windows.Forms.TextBox();
        this.txtFileType = new System.Windows.Forms.TextBox();
        this.GroupBox2 = new System.Windows.Forms.GroupBox();
        this.wbDoc = new System.Windows.Forms.WebBrowser();
        this.GroupBox1 = new System.Windows.Forms.GroupBox();
        this.tvDocs = new System.Windows.Forms.TreeView();
        this.btnToAccidentDocs = new System.Windows.Forms.Button();
        this.GroupBox2.SuspendLayout();
        this.GroupBox1.SuspendLayout();
        this.SuspendLayout();
        //
        //txtDocID
        //
        this.txtDocID.Location = new System.Drawing.Point(306, 21);
        this.txtDocID.Name = "txtDocID";
        this.txtDocID.Size = new System.Drawing.Size(68, 20);
        this.txtDocID.TabIndex = 414;
        this.txtDocID.Visible = false;
        //
        //txtFileType
        //
        this.txtFileType.Location = new System.Drawing.Point(380, 21);
        this.txtFileType.Name = "txtFileType";
        this.txtFileType.Size = new System.Drawing.Size(96, 20);
        this.txtFileType.TabIndex = 413;
        this.txtFileType.Visible = false;
        //
        //GroupBox2
        //
        this.GroupBox2.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
        this.GroupBox2.Controls.Add(this.wbDoc);
        this.GroupBox2.Location = new System.Drawing.Point(300, 47);
        this.GroupBox2.Name = "GroupBox2";
        this.GroupBox2.Size = new System.Drawing.Size(661, 487);
        this.GroupBox2.TabIndex = 412;
        this.GroupBox2.TabStop = false;
        this.GroupBox2.Text = "Document Viewer";
        //
        //wbDoc
        //
        this.wbDoc.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
        this.wbDoc.Location = new System.Drawing.Point(6, 19);
        this.wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
        this.wbDoc.Name = "wbDoc";
        this.wbDoc.Size = new System.Drawing.Size(649, 462);
        this.wbDoc.TabIndex = 395;
        //
        //GroupBox1
        //
        this.GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
        this.GroupBox1.Controls.Add(this.tvDocs);
        this.GroupBox1.Location = new System.Drawing.Point(14, 13);
        this.GroupBox1.Name = "GroupBox1";
        this.GroupBox1.Size = new System.Drawing.Size(280, 521);
        this.GroupBox1.TabIndex = 410;
        this.GroupBox1.TabStop = false;
        this.GroupBox1.Text = "Documents";
        //
        //tvDocs
        //
        this.tvDocs.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
        this.tvDocs.Location = new System.Drawing.Point(6, 19);
        this.tvDocs.Name = "tvDocs";
        this.tvDocs.Size = new System.Drawing.Size(268, 496);
        this.tvDocs.TabIndex = 0;
        //
        //btnToAccidentDocs
        //
        this.btnToAccidentDocs.Location = new System.Drawing.Point(829, 14);
        this.btnToAccidentDocs.Name = "btnToAccidentDocs";
        this.btnToAccidentDocs.Size = new System.Drawing.Size(132, 27);
        this.btnToAccidentDocs.TabIndex = 411;
        this.btnToAccidentDocs.Text = "To Document Manager";
        this.btnToAccidentDocs.UseVisualStyleBackColor = true;
        //
        //ClientContactDocuments
        //
        this.AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
        this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
        this.Controls.Add(this.txtDocID);
        this.Controls.Add(this.txtFileType);
        this.Controls.Add(this.GroupBox2);
        this.Controls.Add(this.GroupBox1);
        this.Controls.Add(this.btnToAccidentDocs);
        this.Name = "ClientContactDocuments";
        this.Size = new System.Drawing.Size(975, 546);
        this.GroupBox2.ResumeLayout(false);
        this.GroupBox1.ResumeLayout(false);
        this.ResumeLayout(false);
        this.PerformLayout();
    }

    internal virtual System.Windows.Forms.TextBox txtDocID
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _txtDocID;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtDocID = value;
        }
    }
    private System.Windows.Forms.TextBox _txtDocID;

    internal virtual System.Windows.Forms.TextBox txtFileType
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _txtFileType;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtFileType = value;
        }
    }
    private System.Windows.Forms.TextBox _txtFileType;

    internal virtual System.Windows.Forms.GroupBox GroupBox2
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _GroupBox2;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _GroupBox2 = value;
        }
    }
    private System.Windows.Forms.GroupBox _GroupBox2;

    internal virtual System.Windows.Forms.WebBrowser wbDoc
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _wbDoc;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _wbDoc = value;
        }
    }
    private System.Windows.Forms.WebBrowser _wbDoc;

    internal virtual System.Windows.Forms.GroupBox GroupBox1
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _GroupBox1;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _GroupBox1 = value;
        }
    }
    private System.Windows.Forms.GroupBox _GroupBox1;

    internal virtual System.Windows.Forms.TreeView tvDocs
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _tvDocs;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            var handler = new System.Windows.Forms.TreeViewEventHandler(this.tvDocs_AfterSelect);
            if (_tvDocs is not null)
            {
                _tvDocs.AfterSelect -= handler;
            }

            _tvDocs = value;
            if (_tvDocs is not null)
            {
                _tvDocs.AfterSelect += handler;
            }
        }
    }
    private System.Windows.Forms.TreeView _tvDocs;

    internal virtual System.Windows.Forms.Button btnToAccidentDocs
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _btnToAccidentDocs;
        }
        [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            var handler = new System.EventHandler(this.btnToDriverDocs_Click);
            if (_btnToAccidentDocs is not null)
            {
                _btnToAccidentDocs.Click -= handler;
            }

            _btnToAccidentDocs = value;
            if (_btnToAccidentDocs is not null)
            {
                _btnToAccidentDocs.Click += handler;
            }
        }
    }
    private System.Windows.Forms.Button _btnToAccidentDocs;
    // End of the Designer code.

    public ClientContactDocuments() : base()
    {
        base.Load += this.DriverDocuments_Load;
        this.InitializeComponent();
    }
}
