/*
 * Fills the contract and employee pickers when the form loads, then on Print turns the chosen
 * contract, employee, date range and grouping into a report request that is processed and shown as
 * an MDI child. The Load handler is attached in the constructor; the Designer's property setters
 * attach the button clicks.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using static Logic.DateExtensions;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    public partial class EmployeeActivityReportScreen
    {
        private void Me_Load(object sender, EventArgs e)
        {
            // Returns early inside the designer so the lists are not queried at design time.
            if (DesignMode || System.ComponentModel.LicenseManager.UsageMode == System.ComponentModel.LicenseUsageMode.Designtime)
                return;
            // Puts an "all" entry with id 0 ahead of the listed items, each mapped as value for
            // text and key for id.
            ddlContract.Items.AddRange(new ListItem[] { new ListItem("*** All Contracts ***", 0) }.Concat(Logic.ServiceContract.ListAll().Select(contract => new ListItem(contract.Value, contract.Key))).ToArray());
            ddlEmployee.Items.AddRange(new ListItem[] { new ListItem("*** All Employees ***", 0) }.Concat(Logic.Employee.ListAll().Select(employee => new ListItem(employee.Value, employee.Key))).ToArray());
            // Index 0 makes the "all" entry the default for both filters.
            ddlContract.SelectedIndex = 0;
            ddlEmployee.SelectedIndex = 0;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                // Radio buttons are exclusive, so anything but the contract option sends "User" as
                // the GroupBy extra parameter.
                string GroupBy = rbGroupByContract.Checked ? "Contract" : "User";
                var args = new ReportProcessQueue();
                args.SetReport_Name("EmployeeActivityReport");
                args.SetReport_Setup(JR.CAMSReportingSetup);
                args.SetReport_ContractID(ddlContract.SelectedId());  // contract
                args.SetReport_DataID(ddlEmployee.SelectedId());  // employee
                args.SetReport_StartDate(Conversions.ToString(dtStart.Value.RoundToDay(false)));
                args.SetReport_EndDate(Conversions.ToString(dtEnd.Value.RoundToDay(true)));
                args.SetReport_ExtraParams(new Dictionary<string, object> { { "GroupBy", GroupBy } });
                args.SetReport_Preview(true);
                args.SetReport_ReturnObjectType(2);
                args.ProcessReport();
                // Opens the report inside the main MDI window.
                args.MdiParent = GUI.My.MyProject.Forms.MDI;
                args.Show();
            }
            catch (Exception ex)
            {
                // Any failure while building or showing the report goes to the shared handler with
                // a fixed message instead of leaving the click handler.
                this.HandleException("Error printing report.", ex);
            }
        }
    }
}
