/*
 * Re-imports driver employment history from web application tables for one service contract. On
 * Load, the combo box is filled with each contract's customer name and ID. Import then runs one
 * SQL batch inside a transaction: it deletes the rows an earlier import created for that
 * contract's drivers, then inserts fresh rows built from the web application data. Rows are tagged
 * 'App Import', which is how the next run finds and replaces them. Rows that did not come from an
 * import are left alone.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated()]
    public partial class ImportDriverEmploymentHistoryFromWebApp : System.Windows.Forms.Form
    {
        public ImportDriverEmploymentHistoryFromWebApp()
        {
            // Hooked up before InitializeComponent, so LoadClients runs when the form is first
            // shown.
            Load += DocumentsMoveFromOldTableToNew_Load;
            InitializeComponent();
        }

        private void LoadClients()
        {
            var cmd = new System.Data.SqlClient.SqlCommand();
            var conn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString);

            try
            {
                conn.Open();
                cmd.Connection = conn;

                // CLIENTS
                var strclient = "SELECT  ServiceContract.ID, Customer.Name FROM ServiceContract left join Customer on CustomerID = customer.ID";
                // Items are added in reader order, so the list is sorted by customer name.
                strclient += " order by Name";

                cmd.CommandText = strclient;
                System.Data.SqlClient.SqlDataReader reader;
                reader = cmd.ExecuteReader();


                while (reader.Read())
                    ddlServiceContract.Items.Add(new ListItem(reader["Name"] + " - " + reader["ID"].ToString(), Conversions.ToInteger(reader["ID"])));

                reader.Close();
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading Contracts", ex);
            }
            finally
            {
                // Runs on success and on error, so the connection is released even when the query
                // fails.
                conn.Close();
            }
        }

        private void DocumentsMoveFromOldTableToNew_Load(object sender, EventArgs e)
        {
            LoadClients();
        }

        private void btnMoveDocs_Click(object sender, EventArgs e)
        {
            // Disabled while the import runs so that a second click cannot start another batch; it
            // is enabled again after the import, whatever the outcome.
            btnMoveDocs.Enabled = false;

            // When no contract is selected, nothing happens.
            if (ddlServiceContract.SelectedIndex >= 0)
            {
                var cmd = new System.Data.SqlClient.SqlCommand();
                var conn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString);

                try
                {
                    conn.Open();
                    cmd.Connection = conn;
                    // The delete and insert share this transaction, and Commit is reached only
                    // when the whole batch succeeds.
                    cmd.Transaction = conn.BeginTransaction();

                    // Only rows tagged 'App Import' are removed, so rows entered by hand survive.
                    // The insert tags its rows the same way, which makes a repeated import replace
                    // its own rows instead of adding duplicates.
                    string strclient = "delete from DriverEmploymentHistory where Recsource='App Import' and driverid in (select ID from driver where contractid=@contractid);";
                    strclient += Constants.vbCrLf;
                    strclient += "insert into DriverEmploymentHistory (DriverID, CompanyName, Address, City, State, Zip, ContactName, Phone, Fax, EmployedFrom, EmployedTo, TotalMonths, PositionHeld, WasSubjectToFMCSR, WasSafetySensitive, ReasonForLeaving, LeavingExplanation,entereddate,enteredby,editeddate,editedby, recSource,webAppEmpHistoryID,webAppSafetyHistoryReleaseID,webAppSafetyHistoryReleaseSignatureID)";
                    strclient += Constants.vbCrLf;
                    strclient += "select ";
                    strclient += Constants.vbCrLf;
                    strclient += "driver.id as driverid,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.CompanyName,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.Address,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.City,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.State,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.Zip,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.ContactName,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.Phone,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.Fax,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.EmployedFrom,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.EmployedTo,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.TotalMonths,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.PositionHeld,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.WasSubjectToFMCSR,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.WasSafetySensitive,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.ReasonForLeaving,";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.LeavingExplanation,";
                    strclient += Constants.vbCrLf;
                    // The entered and edited columns both get the server time and the current
                    // username.
                    strclient += "GETDATE(),";
                    strclient += Constants.vbCrLf;
                    strclient += "@editby,";
                    strclient += Constants.vbCrLf;
                    strclient += "GETDATE(),";
                    strclient += Constants.vbCrLf;
                    strclient += "@editby,";
                    strclient += Constants.vbCrLf;
                    strclient += "'App Import',";
                    strclient += Constants.vbCrLf;
                    strclient += "web_DriverApplicationEmploymentHistory.id,";
                    strclient += Constants.vbCrLf;
                    // An employment entry with no safety history row for the same application and
                    // company name gets 0 for both IDs instead of NULL.
                    strclient += "ISNULL(web_DriverApplicationSafetyHistory.id,0) AS SafetyHistoryID,";
                    strclient += Constants.vbCrLf;
                    strclient += "ISNULL(web_DriverApplicationSafetyHistory.SignatureId,0) AS SignatureID";
                    strclient += Constants.vbCrLf;
                    strclient += Constants.vbCrLf;
                    // The WHERE clause drops rows whose employment history ID is null, so only
                    // drivers with web employment entries produce rows.
                    strclient += "from driver left join web_DriverApplication on driver.WebAppId=web_DriverApplication.id";
                    strclient += Constants.vbCrLf;
                    strclient += "left join web_DriverApplicationEmploymentHistory on web_DriverApplication.id=web_DriverApplicationEmploymentHistory.AppId";
                    strclient += Constants.vbCrLf;
                    strclient += "left join web_DriverApplicationSafetyHistory ON web_DriverApplicationEmploymentHistory.AppId=web_DriverApplicationSafetyHistory.AppId AND web_DriverApplicationEmploymentHistory.CompanyName=web_DriverApplicationSafetyHistory.Company";
                    strclient += Constants.vbCrLf;
                    strclient += "where driver.ContractID=@contractid and not web_DriverApplicationEmploymentHistory.id is null";
                    strclient += Constants.vbCrLf;
                    // Only employers marked as subject to FMCSR are imported; a NULL flag counts
                    // as 0 and is skipped.
                    strclient += " AND ISNULL(web_DriverApplicationEmploymentHistory.WasSubjectToFMCSR,0)=1  ";
                    strclient += Constants.vbCrLf;
                    strclient += Constants.vbCrLf;
                    strclient += Constants.vbCrLf;
                    strclient += "";
                    // The contract ID is read late-bound from the "value" member of the selected
                    // item and sent as a BigInt.
                    cmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(ddlServiceContract.SelectedItem, null, "value", new object[0], null, null, null));
                    // Supplies @editby, which fills both enteredby and editedby.
                    cmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@EditBy", SqlDbType.VarChar)).Value = Logic.User.current.username;

                    cmd.CommandText = strclient;
                    cmd.ExecuteNonQuery();
                    cmd.Transaction.Commit();
                }
                catch (Exception ex)
                {
                    this.HandleException("An Error Occurred while Loading Contracts", ex);
                }
                finally
                {
                    conn.Close();
                }
            }

            btnMoveDocs.Enabled = true;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // Disposing the form closes it.
            Dispose();
        }
    }
}
