/*
 * Lists service contracts for the current user and queues a document log report for one of them.
 * When the form loads, the combo box is filled with contracts: every contract for an admin,
 * otherwise only those where the user is a specialist or the contract manager. Print passes the
 * selected contract ID and both dates to a report queue form. That form is processed and then
 * shown inside the main MDI window.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data.SqlClient;
using System.Runtime.ExceptionServices;
using System.Security.Permissions;
using System.Windows.Forms;

namespace GUI
{
    public partial class DocumentLogReportScreen : System.Windows.Forms.Form
    {
        public DocumentLogReportScreen() : base()
        {
            // The handler is attached before InitializeComponent runs, but Load only fires once
            // the form is first shown, when the combo box already exists.
            Load += DocumentLogReportScreen_Load;

            InitializeComponent();
        }

        // Load the contracts
        private void LoadClients()
        {
            var cmd = new SqlCommand();
            var connection = new SqlConnection(Logic.Database.ConnectionString);
            try
            {
                connection.Open();
                cmd.Connection = connection;
                string sqlText = "SELECT  ServiceContract.ID, Customer.Name FROM ServiceContract left join Customer on CustomerID = customer.ID";
                // When @admin is 1 the OR short-circuits the filter, so admins see every contract.
                sqlText += " WHERE (@admin=1 Or (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID=@userId) Or ServiceContract.ContractManagerID=@userId))";
                sqlText += " order by Name,ServiceContract.ID";
                cmd.CommandText = sqlText;
                cmd.Parameters.AddWithValue("userId", Logic.User.current.id);
                // The comparison is binary and case-sensitive, so only a user type of exactly
                // "Admin" sends true.
                cmd.Parameters.AddWithValue("admin", Operators.CompareString(Logic.User.current.userType, "Admin", false) == 0);

                var reader = cmd.ExecuteReader();
                // Each item shows the customer name, " - " and the contract ID, such as "North
                // Depot - 7", and keeps 7 as its integer value for SelectedId.
                while (reader.Read())
                    ddlServiceContract.Items.Add(new ListItem(Conversions.ToString(Operators.AddObject(Operators.AddObject(reader["Name"], " - "), reader["ID"].ToString())), Conversions.ToInteger(reader["ID"])));
                reader.Close();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var e = ex;
                this.HandleException("An Error Occurred while Loading Contracts", e);
                ProjectData.ClearProjectError();
            }

            finally
            {
                // The connection is closed even when the query or reading fails; the reader is
                // only closed on the success path.
                connection.Close();
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // A SelectedIndex of -1 means no contract is chosen, which leads to the prompt below.
            if (ddlServiceContract.SelectedIndex >= 0)
            {
                try
                {
                    var r = new ReportProcessQueue();
                    r.SetReport_Name("DocumentLogReport");
                    r.SetReport_Setup(JR.CAMSReportingSetup);
                    r.SetReport_ContractID(ddlServiceContract.SelectedId());
                    // Value.Date drops the time of day, so both dates are sent as midnight of the
                    // picked day.
                    r.SetReport_StartDate(Conversions.ToString(dtStart.Value.Date));
                    r.SetReport_EndDate(Conversions.ToString(dtEnd.Value.Date));
                    r.SetReport_Preview(true);
                    r.SetReport_ReturnObjectType(2);
                    r.ProcessReport();

                    // The report form is attached to the main MDI window only after ProcessReport
                    // has run.
                    r.MdiParent = My.MyProject.Forms.MDI;
                    r.Show();
                }

                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var error = ex;
                    this.HandleException("Error printing report.", error);
                    ProjectData.ClearProjectError();
                }
            }
            else
            {
                MessageBox.Show("Please select a Contract before printing.");
            }
        }

        private void DocumentLogReportScreen_Load(object sender, EventArgs e)
        {
            LoadClients();
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Dispose();
        }
    }
}
