/*
 * Lets the user choose a specialist and a date range, then opens the contract load report as a
 * child of the main MDI window. The Load handler fills the specialist list with an all-specialists
 * entry first and sets the default dates. The Print handler reads those controls into a new
 * ReportProcessQueue, processes it and shows it. Exit only closes the form.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Logic;

namespace GUI
{
    public partial class ContractLoadReportScreen : System.Windows.Forms.Form
    {
        public ContractLoadReportScreen()
        {
            Load += ContractLoadReportScreen_Load;
            InitializeComponent();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                ReportProcessQueue thisReport = new ReportProcessQueue();

                thisReport.SetReport_Name("ContractLoadReport");
                thisReport.SetReport_Setup(Global.DALMETOReportingSetup);
                thisReport.SetReport_Export(chkExport.Checked);
                thisReport.SetReport_Preview(true);
                // Both dates are passed through RoundToDay(false) and then converted to strings
                // before they reach the report.
                thisReport.SetReport_StartDate(Conversions.ToString(dtStart.Value.RoundToDay(false)));
                thisReport.SetReport_EndDate(Conversions.ToString(dtEnd.Value.RoundToDay(false)));
                // This comes from the list built in the Load handler, where the all-specialists
                // entry carries id 0.
                thisReport.SetReport_DataID(ddlSpecialist.SelectedId());
                thisReport.SetReport_ReturnObjectType(ReportProcessQueue.ListType.ReportResult);
                // All the setters above must run before ProcessReport so the report is built with
                // these values. The report form is attached to the MDI window only after it has
                // been processed.
                thisReport.ProcessReport();
                thisReport.MdiParent = My.MyProject.Forms.MDI;
                thisReport.Show();
            }
            catch (Exception ex)
            {
                // Any failure during setup, processing or showing is reported with this message
                // and not rethrown, so the screen stays open for another try.
                this.HandleException("Error printing report.", ex);
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void ContractLoadReportScreen_Load(object sender, EventArgs e)
        {
            // This January 1 default is in place whether or not loading the specialists throws.
            dtStart.Value = Conversions.ToDate("1/1/" + Conversions.ToString(DateAndTime.Now.Year));

            try
            {
                ddlSpecialist.Items.Clear();
                // The all-specialists item with id 0 is placed ahead of the specialists. Each
                // specialist pair becomes an item showing its Value, with its Key as the id.
                ddlSpecialist.Items.AddRange(new[] { new ListItem("*** All Specialists ***", 0) }.Concat(User.ListContractSpecialists().Select(specialist => new ListItem(specialist.Value, specialist.Key))).ToArray());
                ddlSpecialist.SelectedIndex = 0;
                // This is set inside the try, so if listing the specialists throws, the end date
                // keeps the picker's designer default and not today.
                dtEnd.Value = DateAndTime.Today;
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading specialists.", ex);
            }
        }
    }
}
