/*
 * Lets the user tick service contracts in a checked list, then either copy those contracts'
 * vehicles to the clipboard as a table or open a report preview for them. On load the list is
 * filled from ServiceContract.ListAll, and Select All and Select None tick or untick every entry.
 * Copy and Print each join the Value of every checked ListItem with commas and show an error
 * dialog instead when that string is empty. Copy queries the database and fills a hidden grid
 * whose contents, headers included, go to the clipboard; Print passes the same string to a
 * ReportProcessQueue as its ContractIds parameter.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using System.Diagnostics;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated]
    public class VehicleDetailReportScreen : Form
    {
        private IContainer components;

        internal CheckedListBox lstContracts;
        internal Label Label1;
        internal Button btnSelectAll;
        internal Button btnSelectNone;
        internal Button btnCopy;
        internal Button btnPrint;
        internal Button btnExit;
        /// <summary>
        /// Never shown to the user: it only holds query rows so its clipboard content can be built
        /// with header text, and its columns are added in the same order as the values in
        /// btnCopy_Click's Rows.Add call.
        /// </summary>
        internal DataGridView gvCopy;
        internal DataGridViewTextBoxColumn colContract;
        internal DataGridViewTextBoxColumn colUnit;
        internal DataGridViewTextBoxColumn colYear;
        internal DataGridViewTextBoxColumn colMake;
        internal DataGridViewTextBoxColumn colModel;
        internal DataGridViewTextBoxColumn colVIN;
        internal DataGridViewTextBoxColumn colPAIDue;
        internal DataGridViewTextBoxColumn colTag;
        internal DataGridViewTextBoxColumn colTagExpires;
        internal DataGridViewTextBoxColumn colTireSize;
        internal DataGridViewTextBoxColumn colType;
        internal DataGridViewTextBoxColumn colLocation;
        internal DataGridViewTextBoxColumn colOutOfSvcDate;
        internal DataGridViewTextBoxColumn colSuspendedDate;
        internal DataGridViewTextBoxColumn colLeasedOwned;
        internal DataGridViewTextBoxColumn colNotes;
        internal DataGridViewTextBoxColumn colGVWR;

        public VehicleDetailReportScreen()
        {
            // The Load handler is attached before InitializeComponent, so it is in place before
            // the form can be shown.
            Load += VehicleDetailReportScreen_Load;
            InitializeComponent();
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                // Sits in finally so the base form is disposed even if disposing the component
                // container throws.
                base.Dispose(disposing);
            }
        }

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(VehicleDetailReportScreen));
            lstContracts = new CheckedListBox();
            Label1 = new Label();
            btnSelectAll = new Button();
            btnSelectNone = new Button();
            btnCopy = new Button();
            btnPrint = new Button();
            btnExit = new Button();
            gvCopy = new DataGridView();
            colContract = new DataGridViewTextBoxColumn();
            colUnit = new DataGridViewTextBoxColumn();
            colYear = new DataGridViewTextBoxColumn();
            colMake = new DataGridViewTextBoxColumn();
            colModel = new DataGridViewTextBoxColumn();
            colVIN = new DataGridViewTextBoxColumn();
            colPAIDue = new DataGridViewTextBoxColumn();
            colTag = new DataGridViewTextBoxColumn();
            colTagExpires = new DataGridViewTextBoxColumn();
            colTireSize = new DataGridViewTextBoxColumn();
            colType = new DataGridViewTextBoxColumn();
            colLocation = new DataGridViewTextBoxColumn();
            colOutOfSvcDate = new DataGridViewTextBoxColumn();
            colSuspendedDate = new DataGridViewTextBoxColumn();
            colLeasedOwned = new DataGridViewTextBoxColumn();
            colNotes = new DataGridViewTextBoxColumn();
            colGVWR = new DataGridViewTextBoxColumn();
            ((ISupportInitialize)gvCopy).BeginInit();
            SuspendLayout();
            //
            // lstContracts
            //
            lstContracts.FormattingEnabled = true;
            lstContracts.Location = new Point(73, 12);
            lstContracts.Name = "lstContracts";
            lstContracts.Size = new Size(247, 94);
            lstContracts.TabIndex = 0;
            //
            // Label1
            //
            Label1.AutoSize = true;
            Label1.Location = new Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new Size(55, 13);
            Label1.TabIndex = 1;
            Label1.Text = "Contracts:";
            //
            // btnSelectAll
            //
            btnSelectAll.Location = new Point(73, 112);
            btnSelectAll.Name = "btnSelectAll";
            btnSelectAll.Size = new Size(75, 23);
            btnSelectAll.TabIndex = 2;
            btnSelectAll.Text = "Select All";
            btnSelectAll.UseVisualStyleBackColor = true;
            btnSelectAll.Click += btnSelectAll_Click;
            //
            // btnSelectNone
            //
            btnSelectNone.Location = new Point(245, 112);
            btnSelectNone.Name = "btnSelectNone";
            btnSelectNone.Size = new Size(75, 23);
            btnSelectNone.TabIndex = 3;
            btnSelectNone.Text = "Select None";
            btnSelectNone.UseVisualStyleBackColor = true;
            btnSelectNone.Click += btnSelectNone_Click;
            //
            // btnCopy
            //
            btnCopy.Location = new Point(73, 147);
            btnCopy.Name = "btnCopy";
            btnCopy.Size = new Size(75, 23);
            btnCopy.TabIndex = 4;
            btnCopy.Text = "Copy";
            btnCopy.UseVisualStyleBackColor = true;
            btnCopy.Click += btnCopy_Click;
            //
            // btnPrint
            //
            btnPrint.Location = new Point(160, 147);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new Size(75, 23);
            btnPrint.TabIndex = 5;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            btnPrint.Click += btnPrint_Click;
            //
            // btnExit
            //
            btnExit.Location = new Point(245, 147);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(75, 23);
            btnExit.TabIndex = 6;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            btnExit.Click += btnExit_Click;
            //
            // gvCopy
            //
            gvCopy.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText;
            gvCopy.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvCopy.Columns.AddRange(new DataGridViewColumn[]
            {
                colContract, colUnit, colYear, colMake, colModel, colVIN, colPAIDue, colTag, colTagExpires,
                colTireSize, colType, colLocation, colOutOfSvcDate, colSuspendedDate, colLeasedOwned, colNotes, colGVWR
            });
            gvCopy.Location = new Point(12, 112);
            gvCopy.Name = "gvCopy";
            gvCopy.ReadOnly = true;
            gvCopy.Size = new Size(55, 58);
            gvCopy.TabIndex = 7;
            gvCopy.TabStop = false;
            gvCopy.Visible = false;
            //
            // colContract
            //
            colContract.HeaderText = "Contract";
            colContract.Name = "colContract";
            colContract.ReadOnly = true;
            //
            // colUnit
            //
            colUnit.HeaderText = "Unit";
            colUnit.Name = "colUnit";
            colUnit.ReadOnly = true;
            //
            // colYear
            //
            colYear.HeaderText = "Year";
            colYear.Name = "colYear";
            colYear.ReadOnly = true;
            //
            // colMake
            //
            colMake.HeaderText = "Make";
            colMake.Name = "colMake";
            colMake.ReadOnly = true;
            //
            // colModel
            //
            colModel.HeaderText = "Model";
            colModel.Name = "colModel";
            colModel.ReadOnly = true;
            //
            // colVIN
            //
            colVIN.HeaderText = "VIN";
            colVIN.Name = "colVIN";
            colVIN.ReadOnly = true;
            //
            // colPAIDue
            //
            colPAIDue.HeaderText = "PAI Due";
            colPAIDue.Name = "colPAIDue";
            colPAIDue.ReadOnly = true;
            //
            // colTag
            //
            colTag.HeaderText = "Tag";
            colTag.Name = "colTag";
            colTag.ReadOnly = true;
            //
            // colTagExpires
            //
            colTagExpires.HeaderText = "Tag Expires";
            colTagExpires.Name = "colTagExpires";
            colTagExpires.ReadOnly = true;
            //
            // colTireSize
            //
            colTireSize.HeaderText = "Tire Size";
            colTireSize.Name = "colTireSize";
            colTireSize.ReadOnly = true;
            //
            // colType
            //
            colType.HeaderText = "Type";
            colType.Name = "colType";
            colType.ReadOnly = true;
            //
            // colLocation
            //
            colLocation.HeaderText = "Location";
            colLocation.Name = "colLocation";
            colLocation.ReadOnly = true;
            //
            // colOutOfSvcDate
            //
            colOutOfSvcDate.HeaderText = "Out of Svc Date";
            colOutOfSvcDate.Name = "colOutOfSvcDate";
            colOutOfSvcDate.ReadOnly = true;
            //
            // colSuspendedDate
            //
            colSuspendedDate.HeaderText = "Suspended Date";
            colSuspendedDate.Name = "colSuspendedDate";
            colSuspendedDate.ReadOnly = true;
            //
            // colLeasedOwned
            //
            colLeasedOwned.HeaderText = "Leased/Owned";
            colLeasedOwned.Name = "colLeasedOwned";
            colLeasedOwned.ReadOnly = true;
            //
            // colNotes
            //
            colNotes.HeaderText = "Notes";
            colNotes.Name = "colNotes";
            colNotes.ReadOnly = true;
            //
            // colGVWR
            //
            colGVWR.HeaderText = "GVWR";
            colGVWR.Name = "colGVWR";
            colGVWR.ReadOnly = true;
            //
            // VehicleDetailReportScreen
            //
            AutoScaleMode = AutoScaleMode.None;
            ClientSize = new Size(332, 182);
            Controls.Add(gvCopy);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(btnCopy);
            Controls.Add(btnSelectNone);
            Controls.Add(btnSelectAll);
            Controls.Add(Label1);
            Controls.Add(lstContracts);
            FormBorderStyle = FormBorderStyle.FixedDialog;
            Icon = (Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "VehicleDetailReportScreen";
            Text = "Vehicle Detail Report";
            ((ISupportInitialize)gvCopy).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        private void VehicleDetailReportScreen_Load(object sender, EventArgs e)
        {
            try
            {
                lstContracts.Items.Clear();
                // Each contract becomes a ListItem, and the copy and print handlers later read its
                // Value property.
                lstContracts.Items.AddRange((from c in ServiceContract.ListAll()
                                             select new ListItem(c.Value, c.Key)).ToArray());
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception ex2 = ex;
                // Load errors are reported without rethrowing, so the form still opens, with an
                // empty list.
                this.HandleException("Unable to load contracts.", ex2);
                ProjectData.ClearProjectError();
            }
        }

        private void btnCopy_Click(object sender, EventArgs e)
        {
            try
            {
                // For example, checking items whose Values are 3 and 7 gives "3,7", and checking
                // nothing gives "".
                string text = string.Join(",", from item in lstContracts.CheckedItems.Cast<object>()
                                               select ((ListItem)item).Value);
                if (Operators.CompareString(text, "", false) == 0)
                {
                    My.MyProject.Forms.MessageError.ShowDialog("Contracts Required", "You must select at least one contract before copying.");
                }
                else
                {
                    // Clearing first means each copy holds only the current selection, not rows
                    // from earlier clicks.
                    gvCopy.Rows.Clear();
                    using (var connection = new System.Data.SqlClient.SqlConnection(Database.ConnectionString))
                    {
                        connection.Open();
                        string[] contractIds = text.Split(',');
                        // The single @contractIds placeholder is replaced with one parameter name
                        // per id, so "3,7" becomes IN (@contractId0,@contractId1). The ORDER BY
                        // sorts rows by customer name, then unit, then vehicle ID.
                        string query = @"SELECT Customer.Name, VehicleType.Name AS TypeName, Vehicle.*
                    FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE Vehicle.ContractID IN (@contractIds)
                    ORDER BY Customer.Name, Vehicle.Unit, Vehicle.ID".Replace("@contractIds", string.Join(",", contractIds.Select((id, index) => "@contractId" + index)));
                        var command = new System.Data.SqlClient.SqlCommand(query, connection);
                        for (int index = 0; index < contractIds.Length; index++)
                            command.Parameters.AddWithValue("@contractId" + index, int.Parse(contractIds[index]));
                        var reader = command.ExecuteReader();
                        while (reader.Read())
                            gvCopy.Rows.Add(reader["Name"], reader["Unit"], reader["UnitYear"], reader["Make"], reader["Model"], reader["VIN"], reader["PAIDue"], reader["TagNumber"], reader["TagExpiration"], reader["TireSize"], reader["TypeName"], reader["Location"], Logic.Conversion.ToBoolean(reader["NotInService"]) ? reader["NotInServiceDate"] : "", Conversions.ToBoolean(reader["Suspended"]) ? reader["SuspendedDate"] : "", reader["OwnedLeased"], reader["Notes"], reader["gvwr"]);
                    }

                    gvCopy.SelectAll();
                    // The true argument asks Windows Forms to keep the data on the clipboard after
                    // the application exits.
                    Clipboard.SetDataObject(gvCopy.GetClipboardContent(), true);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception ex2 = ex;
                this.HandleException("Error copying data.", ex2);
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
                string text = string.Join(",", from item in lstContracts.CheckedItems.Cast<object>()
                                               select ((ListItem)item).Value);
                if (Operators.CompareString(text, "", false) == 0)
                {
                    My.MyProject.Forms.MessageError.ShowDialog("Contracts Required", "You must select at least one contract before printing.");
                }
                else
                {
                    // The checked ids go to the report as the same comma-joined string that Copy
                    // uses.
                    var report = new ReportProcessQueue
                    {
                        Report_Name = "AuditVehicleReport2",
                        Report_Setup = JR.CAMSReportingSetup,
                        Report_ExtraParams = new Dictionary<string, object>
                        {
                            {
                                "ContractIds",
                                text
                            }
                        },
                        Report_Preview = true,
                        Report_ReturnObjectType = 2
                    };
                    // The report is processed before it is made a child of the MDI form and shown.
                    report.ProcessReport();
                    report.MdiParent = My.MyProject.Forms.MDI;
                    report.Show();
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception ex2 = ex;
                this.HandleException("Error generating report.", ex2);
                ProjectData.ClearProjectError();
            }
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // With an empty list, num is -1 and the loop body never runs. checked makes an
            // overflow throw instead of wrapping around.
            int num = checked(lstContracts.Items.Count - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
                lstContracts.SetItemChecked(i, true);
        }

        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            // Mirrors btnSelectAll_Click but unticks every item, with the same empty-list
            // behaviour.
            int num = checked(lstContracts.Items.Count - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
                lstContracts.SetItemChecked(i, false);
        }
    }
}
