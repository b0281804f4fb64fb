using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace GUI;

[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
public partial class TrainingDocuments : System.Windows.Forms.UserControl
{
    // UserControl overrides dispose to clean up the component list.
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

    // Required by the Windows Form Designer
    private System.ComponentModel.IContainer components;

    // NOTE: The following procedure is required by the Windows Form Designer
    // It can be modified using the Windows Form Designer.  
    // Do not modify it using the code editor.
    [System.Diagnostics.DebuggerStepThrough()]
    private void InitializeComponent()
    {
        this.txtDocID = new System.Windows.Forms.TextBox();
        this.txtFileType = new System.Windows.Forms.TextBox();
        this.GroupBox2 = new System.Windows.Forms.GroupBox();
        this.wbDoc = new System.Windows.Forms.WebBrowser();
        this.btnToDriverDocs = new System.Windows.Forms.Button();
        this.GroupBox1 = new System.Windows.Forms.GroupBox();
        this.tvDocs = new System.Windows.Forms.TreeView();
        this.GroupBox2.SuspendLayout();
        this.GroupBox1.SuspendLayout();
        this.SuspendLayout();
        // 
        // txtDocID
        // 
        this.txtDocID.Location = new System.Drawing.Point(295, 11);
        this.txtDocID.Name = "txtDocID";
        this.txtDocID.Size = new System.Drawing.Size(68, 20);
        this.txtDocID.TabIndex = 409;
        this.txtDocID.Visible = false;
        // 
        // txtFileType
        // 
        this.txtFileType.Location = new System.Drawing.Point(369, 11);
        this.txtFileType.Name = "txtFileType";
        this.txtFileType.Size = new System.Drawing.Size(96, 20);
        this.txtFileType.TabIndex = 408;
        this.txtFileType.Visible = false;
        // 
        // GroupBox2
        // 
        this.GroupBox2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        this.GroupBox2.Controls.Add(this.wbDoc);
        this.GroupBox2.Location = new System.Drawing.Point(289, 37);
        this.GroupBox2.Name = "GroupBox2";
        this.GroupBox2.Size = new System.Drawing.Size(661, 487);
        this.GroupBox2.TabIndex = 407;
        this.GroupBox2.TabStop = false;
        this.GroupBox2.Text = "Document Viewer";
        // 
        // wbDoc
        // 
        this.wbDoc.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        this.wbDoc.Location = new System.Drawing.Point(6, 19);
        this.wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
        this.wbDoc.Name = "wbDoc";
        this.wbDoc.Size = new System.Drawing.Size(649, 462);
        this.wbDoc.TabIndex = 395;
        // 
        // btnToDriverDocs
        // 
        this.btnToDriverDocs.Location = new System.Drawing.Point(818, 4);
        this.btnToDriverDocs.Name = "btnToDriverDocs";
        this.btnToDriverDocs.Size = new System.Drawing.Size(132, 27);
        this.btnToDriverDocs.TabIndex = 406;
        this.btnToDriverDocs.Text = "To Document Manager";
        this.btnToDriverDocs.UseVisualStyleBackColor = true;
        // 
        // GroupBox1
        // 
        this.GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
        this.GroupBox1.Controls.Add(this.tvDocs);
        this.GroupBox1.Location = new System.Drawing.Point(3, 3);
        this.GroupBox1.Name = "GroupBox1";
        this.GroupBox1.Size = new System.Drawing.Size(280, 521);
        this.GroupBox1.TabIndex = 405;
        this.GroupBox1.TabStop = false;
        this.GroupBox1.Text = "Documents";
        // 
        // tvDocs
        // 
        this.tvDocs.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        this.tvDocs.Location = new System.Drawing.Point(6, 19);
        this.tvDocs.Name = "tvDocs";
        this.tvDocs.Size = new System.Drawing.Size(268, 496);
        this.tvDocs.TabIndex = 0;
        // 
        // TrainingDocuments
        // 
        this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
        this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
        this.Controls.Add(this.txtDocID);
        this.Controls.Add(this.txtFileType);
        this.Controls.Add(this.GroupBox2);
        this.Controls.Add(this.btnToDriverDocs);
        this.Controls.Add(this.GroupBox1);
        this.Name = "TrainingDocuments";
        this.Size = new System.Drawing.Size(975, 546);
        this.GroupBox2.ResumeLayout(false);
        this.GroupBox1.ResumeLayout(false);
        this.ResumeLayout(false);
        this.PerformLayout();
    }

    private System.Windows.Forms.TextBox _txtDocID;

    internal virtual System.Windows.Forms.TextBox txtDocID
    {
        get
        {
            return _txtDocID;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtDocID = value;
        }
    }

    private System.Windows.Forms.TextBox _txtFileType;

    internal virtual System.Windows.Forms.TextBox txtFileType
    {
        get
        {
            return _txtFileType;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtFileType = value;
        }
    }

    private System.Windows.Forms.GroupBox _GroupBox2;

    internal virtual System.Windows.Forms.GroupBox GroupBox2
    {
        get
        {
            return _GroupBox2;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _GroupBox2 = value;
        }
    }

    private System.Windows.Forms.WebBrowser _wbDoc;

    internal virtual System.Windows.Forms.WebBrowser wbDoc
    {
        get
        {
            return _wbDoc;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _wbDoc = value;
        }
    }

    private System.Windows.Forms.Button _btnToDriverDocs;

    internal virtual System.Windows.Forms.Button btnToDriverDocs
    {
        get
        {
            return _btnToDriverDocs;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value_Click = new EventHandler(btnToDriverDocs_Click);
            if (_btnToDriverDocs is not null)
            {
                _btnToDriverDocs.Click -= value_Click;
            }

            _btnToDriverDocs = value;
            if (_btnToDriverDocs is not null)
            {
                _btnToDriverDocs.Click += value_Click;
            }
        }
    }

    private System.Windows.Forms.GroupBox _GroupBox1;

    internal virtual System.Windows.Forms.GroupBox GroupBox1
    {
        get
        {
            return _GroupBox1;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _GroupBox1 = value;
        }
    }

    private System.Windows.Forms.TreeView _tvDocs;

    internal virtual System.Windows.Forms.TreeView tvDocs
    {
        get
        {
            return _tvDocs;
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            TreeViewEventHandler value_AfterSelect = new TreeViewEventHandler(tvDocs_AfterSelect);
            if (_tvDocs is not null)
            {
                _tvDocs.AfterSelect -= value_AfterSelect;
            }

            _tvDocs = value;
            if (_tvDocs is not null)
            {
                _tvDocs.AfterSelect += value_AfterSelect;
            }
        }
    }
}
