/*
 * Loads an onsite contract template into the form, lets the user edit its email program path and
 * RTF body, and saves them back or prints the body. Saving copies the current user, path and text
 * into the template before calling Save and signalling the monitor. Printing keeps the next
 * character position in _checkPrint across page events.
 */
using System;
using System.Windows.Forms;
using Logic;

namespace GUI;

public partial class OnsiteContractReportTemplateEntry
{
    private OnsiteContractTemplate _template;
    private SaveMonitor _monitor;

    public OnsiteContractReportTemplateEntry() : base()
    {
        Load += Me_Load;

        //This call is required by the Windows Form Designer.
        InitializeComponent();

        _monitor = new SaveMonitor(this, null);
    }

    private void Me_Load(object sender, EventArgs e)
    {
        try
        {
            _template = new OnsiteContractTemplate();
            txtOutlook.Text = _template.OutlookLocation;
            doc.Rtf = _template.ReportData;
        }
        catch (Exception ex)
        {
            this.HandleException("Error opening template.", ex);
        }
    }

    #region Toolbar Events
    private void btnExit_Click(object sender, EventArgs e)
    {
        Close();
    }

    private void btnPrint_Click(object sender, EventArgs e)
    {
        try
        {
            if (dlgPrint.ShowDialog() == DialogResult.OK)
            {
                docToPrint.PrinterSettings = dlgPrint.PrinterSettings;
                docToPrint.Print();
            }
        }
        catch (Exception ex)
        {
            this.HandleException("Error printing document.", ex);
        }
    }

    private void btnSave_Click(object sender, EventArgs e)
    {
        try
        {
            // This uses the template created in Me_Load; if loading failed, the null template's
            // exception is passed to HandleException.
            _template.UserID = User.current.id;
            _template.OutlookLocation = txtOutlook.Text;
            _template.ReportData = doc.Rtf;

            _template.Save();

            _monitor.SignalSave(btnSave);
        }
        catch (Exception ex)
        {
            this.HandleException("Error saving document.", ex);
        }
    }
    #endregion

    private void docToPrint_BeginPrint(object sender, System.Drawing.Printing.PrintEventArgs e)
    {
        // Resetting here makes each print job start from the first character.
        _checkPrint = 0;
    }

    private int _checkPrint = 0;

    private void docToPrint_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
    {
        // The returned value is the position the next page starts from. For example, with 5000
        // characters and 1800 returned, another page is requested.
        _checkPrint = doc.Print(_checkPrint, doc.TextLength, e);
        e.HasMorePages = _checkPrint < doc.TextLength;
    }
}
