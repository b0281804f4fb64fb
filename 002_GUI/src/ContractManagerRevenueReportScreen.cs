/*
 * Collects a date range, a hide-details flag and an export flag, and opens the contract manager
 * revenue report in the main MDI window. No Load handler is attached, so the date pickers open at
 * their designer defaults. Each click of Print builds, processes and shows a new report.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Logic;

namespace GUI
{
    public partial class ContractManagerRevenueReportScreen : System.Windows.Forms.Form
    {
        public ContractManagerRevenueReportScreen() => InitializeComponent();

        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                ReportProcessQueue thisReport = new ReportProcessQueue();
                thisReport.SetReport_Name("ContractManagerRevenueReport");
                thisReport.SetReport_Setup(Global.DALMETOReportingSetup);
                thisReport.SetReport_StartDate(Conversions.ToString(dtStart.Value.RoundToDay(false)));
                // The end date is rounded with true while the start date uses false, so the two
                // bounds are not rounded the same way.
                thisReport.SetReport_EndDate(Conversions.ToString(dtEnd.Value.RoundToDay(true)));
                // The check box is inverted here: ticking Hide Details sends false for show
                // details.
                thisReport.SetReport_ShowDetails(!chkHideDetails.Checked);
                thisReport.SetReport_Export(chkExport.Checked);
                thisReport.SetReport_Preview(true);
                thisReport.SetReport_ReturnObjectType(ReportProcessQueue.ListType.ReportResult);
                thisReport.ProcessReport();
                thisReport.MdiParent = My.MyProject.Forms.MDI;
                thisReport.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing report.", ex);
            }
        }

        private void btnExit_Click(object sender, EventArgs e) => Close();
    }
}
