using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using System.Linq;
using Logic;
using GUI;
using SqlClient = System.Data.SqlClient;

namespace GUI
{
    /// <summary>
    /// Move to contract editor.
    /// </summary>
    public partial class MoveDriverPrompt
    {
        /// <summary>
        /// Called when Move is successful.
        /// </summary>
        public delegate void OnMoveCompleteDelegate();
        private int _contractId;
        private int _driverId;

        /// <summary>
        /// Move Driver prompt is complete.
        /// </summary>
        public OnMoveCompleteDelegate OnMoveComplete { get; set; }

        /// <summary>
        /// Loads the driver to move to a new contract.
        /// </summary>
        /// <param name="driverId">ID of driver to move.</param>
        /// <param name="destinationContractId">For prompting an application linked driver, assigns their application to a specific contract.</param>
        public void LoadDriver(int driverId, int destinationContractId = 0)
        {
            _driverId = driverId;
            using (var connection = new SqlClient.SqlConnection(Database.ConnectionString))
            {
                connection.Open();

                var command = new SqlClient.SqlCommand(@"SELECT
                    RTRIM(d.LastName+', '+d.FirstName+' '+ISNULL(d.MiddleName,'')+' '+ISNULL(d.Suffix,''))+' - '+CONVERT(VARCHAR,d.id) driver,
                    cust.Name+' - '+CONVERT(VARCHAR,sc.ID) contract, d.ContractID contractId,
                    app.status appStatus
                FROM Driver d
                LEFT JOIN ServiceContract sc on sc.id=d.ContractID
                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                LEFT JOIN web_DriverApplication app ON app.id=d.WebAppId
                WHERE d.id=@driverId", connection);
                command.Parameters.AddWithValue("driverId", driverId);
                SqlClient.SqlDataReader rdr = command.ExecuteReader();

                rdr.Read();
                // The LEFT JOIN yields no status when the driver has no linked application; an
                // empty or "deleted" status unchecks and disables the re-sign email option below.
                string applicationStatus = Conversion.ToString(rdr["appStatus"]);
                // driver was from completed application
                bool sendPrompt = !new[] { "", "deleted" }.Contains(applicationStatus);

                _contractId = Conversions.ToInteger(rdr["contractId"]);
                txtContract.Text = Conversions.ToString(rdr["contract"]);
                txtDriver.Text = Conversions.ToString(rdr["driver"]);
                chkSendEmail.Checked = sendPrompt;
                chkSendEmail.Enabled = sendPrompt;
            }

            // if the destination contract was already specified by the calling code, we don't want to allow changes
            if (destinationContractId > 0)
            {
                // A destination given by the caller is preselected and locked so the user cannot
                // move the driver elsewhere.
                ddlContract.SelectId(destinationContractId, true);
                ddlContract.Enabled = false;
            }
        }

        /// <summary>
        /// Loads the form and fills the contract dropdown.
        /// </summary>
        private void Me_Load()
        {
            try
            {
                // The blank first item gives "no contract chosen" the id 0, which the selection
                // handler and _Validate treat as a missing required value.
                ddlContract.Items.AddRange(
                    new[]
                    {
                        new ListItem()
                    }.Concat(ServiceContract.ListActive().Select(contract => new ListItem(contract.Value, contract.Key)))
                        .ToArray());
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading Move Driver prompt.", ex);
            }
        }

        /// <summary>
        /// Closes the form.
        /// </summary>
        private void btnCancel_Click()
        {
            Close();
        }

        /// <summary>
        /// Moves the driver to the selected contract.
        /// </summary>
        private void btnMove_Click()
        {
            if (!_Validate())
                return;

            try
            {
                var contractId = ddlContract.SelectedId();
                // The move uses the checkbox state, which LoadDriver forces off for drivers
                // without a live application.
                Driver.Move(_driverId, contractId, User.current.username, chkSendEmail.Checked);

                // The dialog is closed before the callback runs, so the caller refreshes after the
                // prompt is gone; an exception from the callback still reaches the handler below.
                Close();

                OnMoveComplete?.Invoke();
            }
            catch (Exception ex)
            {
                this.HandleException("Error moving driver.", ex);
            }
        }

        private void ddlContract_SelectedIndexChanged()
        {
            // The error is re-evaluated on every selection change, so it clears as soon as a real
            // contract is picked.
            if (ddlContract.SelectedId() == 0)
                validator.SetError(ddlContract, "required");
            else
                validator.SetError(ddlContract, null);
        }

        private bool _Validate()
        {
            // Old errors are cleared first so a stale "required" flag cannot block a valid move.
            validator.Clear();

            if (ddlContract.SelectedId() == 0)
                validator.SetError(ddlContract, "required");

            // Move proceeds only when the validator reports no errors.
            return !validator.HasErrors();
        }
    }
}
