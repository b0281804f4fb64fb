using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI;

[DesignerGenerated]
public partial class OnsiteContractReportTemplateEntry : Form
{
    //Form overrides dispose to clean up the component list.
    [DebuggerNonUserCode]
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
    [DebuggerStepThrough]
    private void InitializeComponent()
    {
        System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(OnsiteContractReportTemplateEntry));
        txtOutlook = new TextBox();
        Label1 = new Label();
        doc = new DocumentEditor();
        btnPrint = new Button();
        btnSave = new Button();
        btnExit = new Button();
        dlgPrint = new PrintDialog();
        docToPrint = new System.Drawing.Printing.PrintDocument();
        SuspendLayout();
        // 
        // txtOutlook
        // 
        txtOutlook.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
        txtOutlook.Location = new System.Drawing.Point(95, 12);
        txtOutlook.Name = "txtOutlook";
        txtOutlook.Size = new System.Drawing.Size(259, 20);
        txtOutlook.TabIndex = 0;
        // 
        // Label1
        // 
        Label1.AutoSize = true;
        Label1.Location = new System.Drawing.Point(12, 15);
        Label1.Name = "Label1";
        Label1.Size = new System.Drawing.Size(77, 13);
        Label1.TabIndex = 1;
        Label1.Text = "Email Program:";
        // 
        // doc
        // 
        doc.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        doc.BackColor = System.Drawing.SystemColors.Control;
        doc.BorderStyle = BorderStyle.FixedSingle;
        doc.Location = new System.Drawing.Point(12, 41);
        doc.Name = "doc";
        doc.Rtf = "{\\rtf1\\ansi\\ansicpg1252\\deff0\\deflang1033{\\fonttbl{\\f0\\fnil\\fcharset0 Microsoft Sans Serif;}}\r\n\\viewkind4\\uc1\\pard\\f0\\fs17\\par\r\n}\r\n";
        doc.Size = new System.Drawing.Size(685, 321);
        doc.TabIndex = 10;
        // 
        // btnPrint
        // 
        btnPrint.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnPrint.Location = new System.Drawing.Point(460, 12);
        btnPrint.Name = "btnPrint";
        btnPrint.Size = new System.Drawing.Size(75, 23);
        btnPrint.TabIndex = 3;
        btnPrint.Text = "Print";
        btnPrint.UseVisualStyleBackColor = true;
        // 
        // btnSave
        // 
        btnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnSave.Location = new System.Drawing.Point(541, 12);
        btnSave.Name = "btnSave";
        btnSave.Size = new System.Drawing.Size(75, 23);
        btnSave.TabIndex = 4;
        btnSave.Text = "Save";
        btnSave.UseVisualStyleBackColor = true;
        // 
        // btnExit
        // 
        btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnExit.Location = new System.Drawing.Point(622, 12);
        btnExit.Name = "btnExit";
        btnExit.Size = new System.Drawing.Size(75, 23);
        btnExit.TabIndex = 5;
        btnExit.Text = "Exit";
        btnExit.UseVisualStyleBackColor = true;
        // 
        // dlgPrint
        // 
        dlgPrint.Document = docToPrint;
        dlgPrint.UseEXDialog = true;
        // 
        // OnsiteContractReportTemplateEntry
        // 
        AutoScaleMode = AutoScaleMode.None;
        ClientSize = new System.Drawing.Size(709, 374);
        Controls.Add(btnExit);
        Controls.Add(btnSave);
        Controls.Add(btnPrint);
        Controls.Add(doc);
        Controls.Add(Label1);
        Controls.Add(txtOutlook);
        Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
        MinimumSize = new System.Drawing.Size(725, 413);
        Name = "OnsiteContractReportTemplateEntry";
        Text = "Onsite Contract Template";
        ResumeLayout(false);
        PerformLayout();
    }

    private TextBox _txtOutlook;
    private Label _Label1;
    private DocumentEditor _doc;
    private Button _btnPrint;
    private Button _btnSave;
    private Button _btnExit;
    private PrintDialog _dlgPrint;
    private System.Drawing.Printing.PrintDocument _docToPrint;

    internal virtual TextBox txtOutlook
    {
        get => _txtOutlook;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtOutlook = value;
    }

    internal virtual Label Label1
    {
        get => _Label1;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label1 = value;
    }

    internal virtual DocumentEditor doc
    {
        get => _doc;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _doc = value;
    }

    internal virtual Button btnPrint
    {
        get => _btnPrint;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value1 = new EventHandler(btnPrint_Click);
            if (_btnPrint is not null)
                _btnPrint.Click -= value1;
            _btnPrint = value;
            if (_btnPrint is not null)
                _btnPrint.Click += value1;
        }
    }

    internal virtual Button btnSave
    {
        get => _btnSave;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value1 = new EventHandler(btnSave_Click);
            if (_btnSave is not null)
                _btnSave.Click -= value1;
            _btnSave = value;
            if (_btnSave is not null)
                _btnSave.Click += value1;
        }
    }

    internal virtual Button btnExit
    {
        get => _btnExit;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value1 = new EventHandler(btnExit_Click);
            if (_btnExit is not null)
                _btnExit.Click -= value1;
            _btnExit = value;
            if (_btnExit is not null)
                _btnExit.Click += value1;
        }
    }

    internal virtual PrintDialog dlgPrint
    {
        get => _dlgPrint;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _dlgPrint = value;
    }

    internal virtual System.Drawing.Printing.PrintDocument docToPrint
    {
        get => _docToPrint;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.Drawing.Printing.PrintEventHandler value1 = new System.Drawing.Printing.PrintEventHandler(docToPrint_BeginPrint);
            System.Drawing.Printing.PrintPageEventHandler value2 = new System.Drawing.Printing.PrintPageEventHandler(docToPrint_PrintPage);
            if (_docToPrint is not null)
            {
                _docToPrint.BeginPrint -= value1;
                _docToPrint.PrintPage -= value2;
            }
            _docToPrint = value;
            if (_docToPrint is not null)
            {
                _docToPrint.BeginPrint += value1;
                _docToPrint.PrintPage += value2;
            }
        }
    }
}
