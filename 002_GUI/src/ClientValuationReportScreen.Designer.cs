using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;
using GUI.My;

namespace GUI;

[DesignerGenerated()]
public class ClientValuationReportScreen : Form
{
    private IContainer components;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label2")]
    private Label _Label2;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label1")]
    private Label _Label1;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("btnExit")]
    private Button _btnExit;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("btnPrint")]
    private Button _btnPrint;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtEnd")]
    private DateTimePicker _dtEnd;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtStart")]
    private DateTimePicker _dtStart;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkExport")]
    private CheckBox _chkExport;

    public ClientValuationReportScreen()
    {
        InitializeComponent();
    }

    [DebuggerNonUserCode()]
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

    [DebuggerStepThrough()]
    private void InitializeComponent()
    {
        ComponentResourceManager resources = new ComponentResourceManager(typeof(ClientValuationReportScreen));
        Label2 = new Label();
        Label1 = new Label();
        btnExit = new Button();
        btnPrint = new Button();
        dtEnd = new DateTimePicker();
        dtStart = new DateTimePicker();
        chkExport = new CheckBox();
        SuspendLayout();
        Label2.AutoSize = true;
        Label2.Location = new System.Drawing.Point(12, 41);
        Label2.Name = "Label2";
        Label2.Size = new System.Drawing.Size(29, 13);
        Label2.TabIndex = 28;
        Label2.Text = "End:";
        Label1.AutoSize = true;
        Label1.Location = new System.Drawing.Point(9, 15);
        Label1.Name = "Label1";
        Label1.Size = new System.Drawing.Size(32, 13);
        Label1.TabIndex = 27;
        Label1.Text = "Start:";
        btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
        btnExit.Location = new System.Drawing.Point(195, 115);
        btnExit.Name = "btnExit";
        btnExit.Size = new System.Drawing.Size(75, 23);
        btnExit.TabIndex = 26;
        btnExit.Text = "Exit";
        btnExit.UseVisualStyleBackColor = true;
        btnPrint.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
        btnPrint.Location = new System.Drawing.Point(114, 115);
        btnPrint.Name = "btnPrint";
        btnPrint.Size = new System.Drawing.Size(75, 23);
        btnPrint.TabIndex = 25;
        btnPrint.Text = "Print";
        btnPrint.UseVisualStyleBackColor = true;
        dtEnd.Format = DateTimePickerFormat.Short;
        dtEnd.Location = new System.Drawing.Point(47, 38);
        dtEnd.Name = "dtEnd";
        dtEnd.Size = new System.Drawing.Size(100, 20);
        dtEnd.TabIndex = 23;
        dtStart.Format = DateTimePickerFormat.Short;
        dtStart.Location = new System.Drawing.Point(47, 12);
        dtStart.Name = "dtStart";
        dtStart.Size = new System.Drawing.Size(100, 20);
        dtStart.TabIndex = 22;
        chkExport.AutoSize = true;
        chkExport.Location = new System.Drawing.Point(47, 76);
        chkExport.Name = "chkExport";
        chkExport.Size = new System.Drawing.Size(95, 17);
        chkExport.TabIndex = 29;
        chkExport.Text = "Export Friendly";
        chkExport.UseVisualStyleBackColor = true;
        AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
        AutoScaleMode = AutoScaleMode.Font;
        ClientSize = new System.Drawing.Size(282, 150);
        Controls.Add(chkExport);
        Controls.Add(Label2);
        Controls.Add(Label1);
        Controls.Add(btnExit);
        Controls.Add(btnPrint);
        Controls.Add(dtEnd);
        Controls.Add(dtStart);
        Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
        MaximizeBox = false;
        MinimizeBox = false;
        Name = "ClientValuationReportScreen";
        Text = "Client Valuation Report";
        ResumeLayout(false);
        PerformLayout();
    }

    internal virtual Label Label2
    {
        get => _Label2;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label2 = value;
    }
    internal virtual Label Label1
    {
        get => _Label1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label1 = value;
    }
    internal virtual Button btnExit
    {
        get => _btnExit;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler val = btnExit_Click;
            if (_btnExit is not null)
            {
                _btnExit.Click -= val;
            }

            _btnExit = value;
            if (_btnExit is not null)
            {
                _btnExit.Click += val;
            }
        }
    }
    internal virtual Button btnPrint
    {
        get => _btnPrint;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler val = btnPrint_Click;
            if (_btnPrint is not null)
            {
                _btnPrint.Click -= val;
            }

            _btnPrint = value;
            if (_btnPrint is not null)
            {
                _btnPrint.Click += val;
            }
        }
    }
    internal virtual DateTimePicker dtEnd
    {
        get => _dtEnd;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _dtEnd = value;
    }
    internal virtual DateTimePicker dtStart
    {
        get => _dtStart;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _dtStart = value;
    }
    internal virtual CheckBox chkExport
    {
        get => _chkExport;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _chkExport = value;
    }

    private void btnPrint_Click(object sender, EventArgs e)
    {
        try
        {
            var rpt = new ReportProcessQueue();
            rpt.SetReport_Name("ClientValuationReport");
            rpt.SetReport_Setup(My.MyProject.DataSources.CAMSReportingSetup);
            rpt.SetReport_StartDate(Conversions.ToString(dtStart.Value.RoundToDay(false)));
            rpt.SetReport_EndDate(Conversions.ToString(dtEnd.Value.RoundToDay(false)));
            rpt.SetReport_Export(chkExport.Checked);
            rpt.SetReport_Preview(true);
            rpt.SetReport_ReturnObjectType(ReportProcessQueue.ReportReturn.Form);
            rpt.ProcessReport();
            rpt.MdiParent = My.MyProject.Forms.MDI;
            rpt.Show();
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            var ex2 = ex;
            this.HandleException("Error printing report.", ex2);
            ProjectData.ClearProjectError();
        }
    }

    private void btnExit_Click(object sender, EventArgs e)
    {
        Close();
    }
}
