/*
 * Lets the user check service contracts, then either copy the matching non-terminated drivers to
 * the clipboard or open a report for them. Load fills the checked list from
 * ServiceContract.ListAll, wrapping each entry in a ListItem. The Copy and Print handlers both
 * join the checked items' Value fields into a comma-separated string and stop with an error dialog
 * when nothing is checked. Copy queries drivers into the hidden gvCopy grid and puts its cells on
 * the clipboard. Print passes the same string to ReportProcessQueue as ContractIds.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Logic;
using GUI.My.Resources;

namespace GUI
{
    public partial class DriverDetailReportScreen
    {
        public DriverDetailReportScreen()
        {
            // Load is subscribed here. The button Click handlers are attached by the designer
            // property setters when InitializeComponent assigns each button.
            Load += DriverDetailReportScreen_Load;
            InitializeComponent();
        }
        private void DriverDetailReportScreen_Load(object sender, EventArgs e)
        {
            try
            {
                lstContracts.Items.Clear();
                // Clearing first keeps a repeated Load from doubling entries. If ListAll throws,
                // the list stays empty because it was already cleared.
                lstContracts.Items.AddRange(ServiceContract.ListAll().Select(c => new ListItem(c.Value, c.Key)).ToArray());
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to load contracts.", ex);
            }
        }

        private void btnCopy_Click(object sender, EventArgs e)
        {
            try
            {
                // Build contract list
                string strContracts = String.Join(",", lstContracts.CheckedItems.Cast<object>().Select(item => ((ListItem)item).Value).ToArray());
                // With nothing checked, Join yields "". Checked items with values 3 and 7 give
                // "3,7".
                if (strContracts == "")
                {
                    My.MyProject.Forms.MessageError.ShowDialog("Contracts Required", "You must select at least one contract before copying.");
                    return;
                }

                // Populate datagridview for copy
                gvCopy.Rows.Clear();
                // The using block closes the connection even when a read or row add throws.
                using (var connection = new SqlConnection(Database.ConnectionString))
                {
                    connection.Open();
                    // The joined string is pasted into the text in place of @contractIds, so "3,7"
                    // becomes IN (3,7). Only rows with Terminated=0 come back, ordered by customer
                    // name, then driver last, first and middle name, then SSN.
                    string strSQL = @"SELECT Customer.Name, Driver.* 
                    FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE Driver.ContractID IN (@contractIds) AND Terminated=0
                    ORDER BY Customer.Name, Driver.LastName, Driver.FirstName, Driver.MiddleName, Driver.SSN".Replace("@contractIds", strContracts);
                    var command = new SqlCommand(strSQL, connection);
                    var dr = command.ExecuteReader();
                    // Each object array must follow the grid's 23-column order set in
                    // InitializeComponent. Endorsements read "CDL" plus one "/flag" per true H, T,
                    // N, X, P or S column, so CDL with H and T gives "CDL/H/T"; without CDL the
                    // cell is blank. The HAZMAT, TWIC and term dates appear only when H, TWIC or
                    // Terminated is true. The last column turns within100AirMiles into "True" or
                    // "False".
                    while (dr.Read())
                        gvCopy.Rows.Add(new object[] {
                        dr["Name"], dr["LastName"] + ", " + dr["FirstName"] + " " + dr["MiddleName"] + " " + dr["Suffix"],
                        dr["Address1"] + ", " + dr["Address2"] + ", " + dr["City"] + ", " + dr["State"] + " " + dr["Zip"],
                        dr["Phone1"] + "/" + dr["Phone2"] + "/" + dr["Phone3"],
                        dr["Email"], dr["DOB"], dr["SSN"],
                        Conversions.ToBoolean(dr["CDL"]) ? ("CDL" + (Conversions.ToBoolean(dr["H"]) ? "/H" : "") + (Conversions.ToBoolean(dr["T"]) ? "/T" : "") 
                        + (Conversions.ToBoolean(dr["N"]) ? "/N" : "") + (Conversions.ToBoolean(dr["X"]) ? "/X" : "") + (Conversions.ToBoolean(dr["P"]) ? "/P" : "")
                        + (Conversions.ToBoolean(dr["S"]) ? "/S" : "")) : "",
                        dr["DLNumber"] + " - " + dr["DLState"] + " - " + dr["DLClass"],
                        dr["DLExpire"], dr["MCExpire"], dr["MVRExpire"], dr["COVExpire"],
                        dr["PreEmp"], dr["HireDate"], dr["Suspended"], dr["Location"],
                        Conversions.ToBoolean(dr["H"]) ? dr["HazmatTrainingExpiration"] : "", 
                        Conversions.ToBoolean(dr["TWIC"]) ? dr["TWICExpiration"] : "",
                        Conversions.ToBoolean(dr["Terminated"]) ? dr["TermDate"] : "", 
                        dr["IntraInter"], dr["Restrictions"], Logic.Conversion.ToBoolean(dr["within100AirMiles"]) ? "True" : "False" });
                }

                // Copy to clipboard
                gvCopy.SelectAll();
                // The grid's ClipboardCopyMode adds header text to the copy. With no rows nothing
                // is selected, content is null, and the clipboard is cleared instead. The true
                // argument keeps the data after the application exits.
                var content = gvCopy.GetClipboardContent();
                if (content == null)
                    Clipboard.Clear();
                else
                    Clipboard.SetDataObject(content, true);
            }
            catch (Exception ex)
            {
                this.HandleException("Error copying data.", ex);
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
                // Build contract list
                string strContracts = String.Join(",", lstContracts.CheckedItems.Cast<object>().Select(item => ((ListItem)item).Value).ToArray());
                if (strContracts == "")
                {
                    My.MyProject.Forms.MessageError.ShowDialog("Contracts Required", "You must select at least one contract before printing.");
                    return;
                }

                // The queue is fully configured and ProcessReport is called before the queue is
                // shown as a child of the MDI form, in preview.
                ReportProcessQueue reportProcessQueue = new ReportProcessQueue();
                reportProcessQueue.SetReport_Name("DriverDetailReport");
                reportProcessQueue.SetReport_Setup(JR.CAMSReportingSetup);
                reportProcessQueue.SetReport_CurrentUser(Logic.User.current.username);
                reportProcessQueue.SetReport_ExtraParams(new Dictionary<string, object> { { "ContractIds", strContracts } });
                reportProcessQueue.SetReport_Preview(true);
                reportProcessQueue.SetReport_ReturnObjectType(ReportProcessQueue.ObjectType.Show);
                reportProcessQueue.ProcessReport();
                reportProcessQueue.MdiParent = My.MyProject.Forms.MDI;
                reportProcessQueue.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error generating report.", ex);
            }
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // The loop runs from 0 to Count - 1, so an empty list does nothing. SetItemChecked
            // changes only the check state, not the selection.
            for (int i = 0; i <= lstContracts.Items.Count - 1; i++)
                lstContracts.SetItemChecked(i, true);
        }

        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            for (int i = 0; i <= lstContracts.Items.Count - 1; i++)
                lstContracts.SetItemChecked(i, false);
        }
    }
}
