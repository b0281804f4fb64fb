using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;
using GUI.My;

namespace GUI;

[DesignerGenerated()]
public class ClientResidualServicesReportScreen : Form
{
    private IContainer components;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ddlSpecialists")]
    private HintedComboBox _ddlSpecialists;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label1")]
    private Label _Label1;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("lstTasks")]
    private CheckedListBox _lstTasks;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label2")]
    private Label _Label2;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label3")]
    private Label _Label3;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtStart")]
    private DateTimePicker _dtStart;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label4")]
    private Label _Label4;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtEnd")]
    private DateTimePicker _dtEnd;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("btnPrint")]
    private Button _btnPrint;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("btnExit")]
    private Button _btnExit;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkClientPortalLogins")]
    private CheckBox _chkClientPortalLogins;

    public ClientResidualServicesReportScreen()
    {
        Load += ClientResidualServicesReportScreen_Load;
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
        ComponentResourceManager resources = new ComponentResourceManager(typeof(ClientResidualServicesReportScreen));
        Label1 = new Label();
        lstTasks = new CheckedListBox();
        Label2 = new Label();
        Label3 = new Label();
        dtStart = new DateTimePicker();
        Label4 = new Label();
        dtEnd = new DateTimePicker();
        btnPrint = new Button();
        btnExit = new Button();
        chkClientPortalLogins = new CheckBox();
        ddlSpecialists = new HintedComboBox();
        SuspendLayout();
        Label1.AutoSize = true;
        Label1.Location = new System.Drawing.Point(12, 15);
        Label1.Name = "Label1";
        Label1.Size = new System.Drawing.Size(55, 13);
        Label1.TabIndex = 1;
        Label1.Text = "Specialist:";
        lstTasks.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        lstTasks.FormattingEnabled = true;
        lstTasks.IntegralHeight = false;
        lstTasks.Location = new System.Drawing.Point(87, 39);
        lstTasks.MaximumSize = new System.Drawing.Size(512, 10000);
        lstTasks.Name = "lstTasks";
        lstTasks.Size = new System.Drawing.Size(234, 100);
        lstTasks.TabIndex = 2;
        Label2.AutoSize = true;
        Label2.Location = new System.Drawing.Point(12, 42);
        Label2.Name = "Label2";
        Label2.Size = new System.Drawing.Size(69, 13);
        Label2.TabIndex = 3;
        Label2.Text = "Billing Tasks:";
        Label3.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        Label3.AutoSize = true;
        Label3.Location = new System.Drawing.Point(12, 171);
        Label3.Name = "Label3";
        Label3.Size = new System.Drawing.Size(68, 13);
        Label3.TabIndex = 4;
        Label3.Text = "Date Range:";
        dtStart.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        dtStart.Format = DateTimePickerFormat.Short;
        dtStart.Location = new System.Drawing.Point(87, 168);
        dtStart.Name = "dtStart";
        dtStart.Size = new System.Drawing.Size(100, 20);
        dtStart.TabIndex = 6;
        Label4.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        Label4.AutoSize = true;
        Label4.Location = new System.Drawing.Point(199, 171);
        Label4.Name = "Label4";
        Label4.Size = new System.Drawing.Size(16, 13);
        Label4.TabIndex = 6;
        Label4.Text = "to";
        dtEnd.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        dtEnd.Format = DateTimePickerFormat.Short;
        dtEnd.Location = new System.Drawing.Point(221, 168);
        dtEnd.Name = "dtEnd";
        dtEnd.Size = new System.Drawing.Size(100, 20);
        dtEnd.TabIndex = 7;
        btnPrint.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        btnPrint.Location = new System.Drawing.Point(165, 194);
        btnPrint.Name = "btnPrint";
        btnPrint.Size = new System.Drawing.Size(75, 23);
        btnPrint.TabIndex = 8;
        btnPrint.Text = "Print";
        btnPrint.UseVisualStyleBackColor = true;
        btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        btnExit.Location = new System.Drawing.Point(246, 194);
        btnExit.Name = "btnExit";
        btnExit.Size = new System.Drawing.Size(75, 23);
        btnExit.TabIndex = 9;
        btnExit.Text = "Exit";
        btnExit.UseVisualStyleBackColor = true;
        chkClientPortalLogins.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
        chkClientPortalLogins.AutoSize = true;
        chkClientPortalLogins.Location = new System.Drawing.Point(87, 145);
        chkClientPortalLogins.Name = "chkClientPortalLogins";
        chkClientPortalLogins.Size = new System.Drawing.Size(116, 17);
        chkClientPortalLogins.TabIndex = 5;
        chkClientPortalLogins.Text = "Client Portal Logins";
        chkClientPortalLogins.UseVisualStyleBackColor = true;
        ddlSpecialists.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
        ddlSpecialists.AutoCompleteSource = AutoCompleteSource.ListItems;
        ddlSpecialists.FormattingEnabled = true;
        ddlSpecialists.Location = new System.Drawing.Point(73, 12);
        ddlSpecialists.Name = "ddlSpecialists";
        ddlSpecialists.Size = new System.Drawing.Size(248, 21);
        ddlSpecialists.Strict = true;
        ddlSpecialists.TabIndex = 0;
        AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
        AutoScaleMode = AutoScaleMode.Font;
        ClientSize = new System.Drawing.Size(333, 229);
        Controls.Add(chkClientPortalLogins);
        Controls.Add(btnExit);
        Controls.Add(btnPrint);
        Controls.Add(dtEnd);
        Controls.Add(Label4);
        Controls.Add(dtStart);
        Controls.Add(Label3);
        Controls.Add(Label2);
        Controls.Add(lstTasks);
        Controls.Add(Label1);
        Controls.Add(ddlSpecialists);
        FormBorderStyle = FormBorderStyle.FixedDialog;
        Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
        MinimumSize = new System.Drawing.Size(349, 268);
        Name = "ClientResidualServicesReportScreen";
        Text = "Client Residual Services Report";
        ResumeLayout(false);
        PerformLayout();
    }

    internal virtual HintedComboBox ddlSpecialists
    {
        get => _ddlSpecialists;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _ddlSpecialists = value;
    }
    internal virtual Label Label1
    {
        get => _Label1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label1 = value;
    }
    internal virtual CheckedListBox lstTasks
    {
        get => _lstTasks;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _lstTasks = value;
    }
    internal virtual Label Label2
    {
        get => _Label2;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label2 = value;
    }
    internal virtual Label Label3
    {
        get => _Label3;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label3 = value;
    }
    internal virtual DateTimePicker dtStart
    {
        get => _dtStart;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _dtStart = value;
    }
    internal virtual Label Label4
    {
        get => _Label4;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label4 = value;
    }
    internal virtual DateTimePicker dtEnd
    {
        get => _dtEnd;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _dtEnd = value;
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
    internal virtual CheckBox chkClientPortalLogins
    {
        get => _chkClientPortalLogins;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _chkClientPortalLogins = value;
    }

    private void ClientResidualServicesReportScreen_Load(object sender, EventArgs e)
    {
        try
        {
            ddlSpecialists.Items.Clear();
            ddlSpecialists.Items.Add(new ListItem("(All specialists)", 0));
            var specialists = Logic.Employee.ListContractSpecialists().Select(s => new ListItem(s.Value, s.Key)).ToArray();
            ddlSpecialists.Items.AddRange(specialists);
            lstTasks.Items.Clear();
            var tasks = Logic.ContactTaskType.List().Select(task => new ListItem(task.Value, task.Key)).ToArray();
            lstTasks.Items.AddRange(tasks);
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            var ex2 = ex;
            this.HandleException("Unable to load form.", ex2);
            ProjectData.ClearProjectError();
        }
    }

    private void btnExit_Click(object sender, EventArgs e)
    {
        Close();
    }

    private void btnPrint_Click(object sender, EventArgs e)
    {
        try
        {
            var filterText = ddlSpecialists.Text + " - " + dtStart.Value.Format("M/d/yyyy") + " to " + dtEnd.Value.Format("M/d/yyyy");
            var rpt = new ReportProcessQueue();
            rpt.SetReport_Name("ClientResidualServicesReport");
            rpt.SetReport_Setup(My.MyProject.DataSources.CAMSReportingSetup);
            rpt.SetReport_DataID(ddlSpecialists.SelectedId());
            rpt.SetReport_StartDate(Conversions.ToString(dtStart.Value.RoundToDay(false)));
            rpt.SetReport_EndDate(Conversions.ToString(dtEnd.Value.RoundToDay(true)));
            rpt.SetReport_ExtraParams(new Dictionary<string, object> { { "ShowLogins", chkClientPortalLogins.Checked }, { "TaskIds", lstTasks.SelectedIds() }, { "FilterText", filterText } });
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
            this.HandleException("Error generating report.", ex2);
            ProjectData.ClearProjectError();
        }
    }
}
