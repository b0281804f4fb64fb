/*
 * Shows a Windows Forms screen that lists drivers whose annual MVR or DACH expiry date falls in a
 * chosen date range. Each search button runs its own SQL query against Database.ConnectionString
 * and refills the same grid, which is rebuilt with that query's column layout every time. The
 * filter check boxes add extra WHERE clauses, and the two date pickers are bound to the query as
 * parameters. On load the form checks a permission and fills in default dates. Double-clicking a
 * result row opens the driver editor for the driver ID in that row.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;
using DateAndTime = Microsoft.VisualBasic.DateAndTime;

namespace GUI
{
    [DesignerGenerated()]
    public class MVRDACHNavigator : Form
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes sure the base form is disposed even if disposing the component
            // container throws.
            try
            {
                // components is only non-null when the designer created non-visual components, so
                // the null test avoids a NullReferenceException on forms that have none.
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// These backing fields sit behind the properties further down, whose setters move the
        /// event handlers whenever a new control is assigned.
        /// </summary>
        private Button _btnSearchMVR;
        private Button _btnSearchDach;
        private DataGridView _dgItems;

        /// <summary>
        /// Creates every control, places it in the group box or on the form, and sets its layout.
        /// Each assignment to a control property runs the setters below, and that is where the
        /// Click and CellContentDoubleClick handlers are attached.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(MVRDACHNavigator));
            GroupBox1 = new GroupBox();
            chkAutoMVR = new CheckBox();
            chkAutoDACH = new CheckBox();
            btnSearchDach = new Button();
            btnSearchMVR = new Button();
            chkActiveClientsOnly = new CheckBox();
            dtEnd = new DateTimePicker();
            Label2 = new Label();
            dtStart = new DateTimePicker();
            Label1 = new Label();
            dgItems = new DataGridView();
            GroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)dgItems).BeginInit();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(chkAutoMVR);
            GroupBox1.Controls.Add(chkAutoDACH);
            GroupBox1.Controls.Add(btnSearchDach);
            GroupBox1.Controls.Add(btnSearchMVR);
            GroupBox1.Controls.Add(chkActiveClientsOnly);
            GroupBox1.Controls.Add(dtEnd);
            GroupBox1.Controls.Add(Label2);
            GroupBox1.Controls.Add(dtStart);
            GroupBox1.Controls.Add(Label1);
            GroupBox1.Location = new Point(12, 12);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(584, 68);
            GroupBox1.TabIndex = 1;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Filter";
            // 
            // chkAutoMVR
            // 
            chkAutoMVR.AutoSize = true;
            chkAutoMVR.Checked = true;
            chkAutoMVR.CheckState = CheckState.Checked;
            chkAutoMVR.Location = new Point(425, 48);
            chkAutoMVR.Name = "chkAutoMVR";
            chkAutoMVR.Size = new Size(75, 17);
            chkAutoMVR.TabIndex = 8;
            chkAutoMVR.Text = "Auto MVR";
            chkAutoMVR.UseVisualStyleBackColor = true;
            // 
            // chkAutoDACH
            // 
            chkAutoDACH.AutoSize = true;
            chkAutoDACH.Checked = true;
            chkAutoDACH.CheckState = CheckState.Checked;
            chkAutoDACH.Location = new Point(339, 48);
            chkAutoDACH.Name = "chkAutoDACH";
            chkAutoDACH.Size = new Size(84, 17);
            chkAutoDACH.TabIndex = 7;
            chkAutoDACH.Text = "Auto DACH ";
            chkAutoDACH.UseVisualStyleBackColor = true;
            // 
            // btnSearchDach
            // 
            btnSearchDach.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnSearchDach.Location = new Point(334, 19);
            btnSearchDach.Name = "btnSearchDach";
            btnSearchDach.Size = new Size(85, 23);
            btnSearchDach.TabIndex = 6;
            btnSearchDach.Text = "Search DACH";
            btnSearchDach.UseVisualStyleBackColor = true;
            // 
            // btnSearchMVR
            // 
            btnSearchMVR.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnSearchMVR.Location = new Point(425, 19);
            btnSearchMVR.Name = "btnSearchMVR";
            btnSearchMVR.Size = new Size(85, 23);
            btnSearchMVR.TabIndex = 5;
            btnSearchMVR.Text = "Search MVR";
            btnSearchMVR.UseVisualStyleBackColor = true;
            // 
            // chkActiveClientsOnly
            // 
            chkActiveClientsOnly.AutoSize = true;
            chkActiveClientsOnly.Checked = true;
            chkActiveClientsOnly.CheckState = CheckState.Checked;
            chkActiveClientsOnly.Location = new Point(88, 45);
            chkActiveClientsOnly.Name = "chkActiveClientsOnly";
            chkActiveClientsOnly.Size = new Size(114, 17);
            chkActiveClientsOnly.TabIndex = 4;
            chkActiveClientsOnly.Text = "Active Clients Only";
            chkActiveClientsOnly.UseVisualStyleBackColor = true;
            // 
            // dtEnd
            // 
            dtEnd.Format = DateTimePickerFormat.Short;
            dtEnd.Location = new Point(219, 19);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new Size(100, 20);
            dtEnd.TabIndex = 3;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(194, 22);
            Label2.Name = "Label2";
            Label2.Size = new Size(19, 13);
            Label2.TabIndex = 2;
            Label2.Text = "to:";
            // 
            // dtStart
            // 
            dtStart.Format = DateTimePickerFormat.Short;
            dtStart.Location = new Point(88, 19);
            dtStart.Name = "dtStart";
            dtStart.Size = new Size(100, 20);
            dtStart.TabIndex = 1;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(6, 22);
            Label1.Name = "Label1";
            Label1.Size = new Size(76, 13);
            Label1.TabIndex = 0;
            Label1.Text = "Request Date:";
            // 
            // dgItems
            // 
            dgItems.AllowUserToOrderColumns = true;
            dgItems.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dgItems.Location = new Point(12, 86);
            dgItems.Name = "dgItems";
            dgItems.Size = new Size(993, 529);
            dgItems.TabIndex = 2;
            // 
            // MVRDACHNavigator
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1028, 627);
            Controls.Add(dgItems);
            Controls.Add(GroupBox1);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "MVRDACHNavigator";
            RightToLeftLayout = true;
            Text = "MVR DACH Navigator";
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)dgItems).EndInit();
            ResumeLayout(false);
        }

        internal virtual GroupBox GroupBox1 { get; set; }
        internal virtual Button btnSearchMVR
        {
            // Synchronized locks on the form instance, so a get and a set of this property cannot
            // run at the same time.
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnSearchMVR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is unhooked from the old button before the field is replaced and
                // hooked onto the new one afterwards. Without this, a reassigned button would keep
                // firing btnSearchMVR_Click on the old instance and never on the new one.
                EventHandler tmp = btnSearchMVR_Click;
                if (_btnSearchMVR != null)
                {
                    _btnSearchMVR.Click -= tmp;
                }

                // A null value clears the button, and in that case no handler is attached.
                _btnSearchMVR = value;
                if (_btnSearchMVR != null)
                {
                    _btnSearchMVR.Click += tmp;
                }
            }
        }

        internal virtual CheckBox chkActiveClientsOnly { get; set; }
        internal virtual DateTimePicker dtEnd { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual DateTimePicker dtStart { get; set; }
        internal virtual Label Label1 { get; set; }
        internal virtual Button btnSearchDach
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnSearchDach;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This follows the same detach-then-attach pattern as btnSearchMVR, so
                // btnSearchDach_Click stays bound to whichever button is current.
                EventHandler tmp = btnSearchDach_Click;
                if (_btnSearchDach != null)
                {
                    _btnSearchDach.Click -= tmp;
                }

                _btnSearchDach = value;
                if (_btnSearchDach != null)
                {
                    _btnSearchDach.Click += tmp;
                }
            }
        }

        internal virtual DataGridView dgItems
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _dgItems;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This follows the same pattern for the grid. Double-clicking cell content is the
                // only way into the driver editor, so losing this wiring would turn that feature
                // off.
                DataGridViewCellEventHandler tmp = dgItems_CellContentDoubleClick;
                if (_dgItems != null)
                {
                    _dgItems.CellContentDoubleClick -= tmp;
                }

                _dgItems = value;
                if (_dgItems != null)
                {
                    _dgItems.CellContentDoubleClick += tmp;
                }
            }
        }

        internal virtual CheckBox chkAutoMVR { get; set; }
        internal virtual CheckBox chkAutoDACH { get; set; }

        public MVRDACHNavigator()
        {
            // The Load handler is subscribed before InitializeComponent. It runs later, when the
            // form is first shown, after all controls exist.
            Load += new EventHandler(MVRDACHNavigator_Load);
            InitializeComponent();
        }

        /// <summary>
        /// Rebuilds the grid as eight MVR columns and fills it with one row per returned driver.
        /// The column indexes set here have to match the cell indexes written in the read loop
        /// below. Cell 1 must hold the driver ID, because the double-click handler reads it from
        /// there.
        /// </summary>
        public void LoadGridMVR()
        {
            var cmd = new SqlCommand();
            SqlDataReader sdr;
            string strSQL;
            // row holds the index returned by Rows.Add and is cast to int each time it is used.
            long row = 0L;
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                try
                {
                    conn.Open();
                    Cursor.Current = Cursors.WaitCursor;
                    cmd.Connection = conn;
                    // Rows are cleared before ColumnCount changes, so rows from a previous DACH
                    // search do not carry over into the new column layout.
                    dgItems.Rows.Clear();
                    // The grid is shared with LoadGridDACH, which sets seven columns. Setting
                    // eight here adds the missing column back, and the header text and styles are
                    // then set again for all eight.
                    dgItems.ColumnCount = 8;
                    dgItems.AllowUserToDeleteRows = false;
                    dgItems.AllowUserToOrderColumns = false;
                    dgItems.AllowUserToAddRows = false;

                    // columns
                    dgItems.Columns[0].HeaderText = "Customer Name";
                    dgItems.Columns[0].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[0].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[0].ReadOnly = true;
                    dgItems.Columns[1].HeaderText = "DriverId";
                    dgItems.Columns[1].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[1].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[1].ReadOnly = true;
                    dgItems.Columns[2].HeaderText = "Driver Name";
                    dgItems.Columns[2].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[2].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[2].ReadOnly = true;
                    dgItems.Columns[3].HeaderText = "Annual MVR Expire Date";
                    dgItems.Columns[3].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[3].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[3].ReadOnly = true;
                    // The "d" format shows only the short date part of the DateTime stored in this
                    // column.
                    dgItems.Columns[3].DefaultCellStyle.Format = "d";
                    dgItems.Columns[4].HeaderText = "Auto MVR Service Item";
                    dgItems.Columns[4].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[4].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[4].ReadOnly = true;
                    dgItems.Columns[5].HeaderText = "MVR Release Form";
                    dgItems.Columns[5].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[5].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[5].ReadOnly = true;
                    dgItems.Columns[6].HeaderText = "Original MVR";
                    dgItems.Columns[6].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[6].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[6].ReadOnly = true;
                    dgItems.Columns[7].HeaderText = "Annual MVR";
                    dgItems.Columns[7].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[7].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[7].ReadOnly = true;

                    // db resizement not working so fixed
                    dgItems.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None;
                    // Automatic sizing is switched off here, and AutoResizeColumns is called once
                    // after the rows are filled instead.
                    dgItems.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None;
                    dgItems.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    // One row per driver, with the customer and contract pulled in through left
                    // joins. A driver with no contract still appears, but with a null customer
                    // name, unless the active-clients filter below is applied.
                    strSQL = " Select customer.name As CustomerName ,driver.ID As DriverID, driver.LastName + ', ' +   driver.FirstName as DriverName, Driver.MVRExpire,";
                    // isnull turns a missing csm match into 0. For example, a contract with no
                    // checked map row for item 13 gives 'No', and a contract that has one gives
                    // 'Yes'.
                    strSQL += " case when isnull(csm.serviceitemid,0)=0 then 'No' else 'Yes' end as 'hasservice'";
                    strSQL += " ,driver.DocMVRReleaseForm as MVRReleaseForm, driver.DocMVR as OrginalMVR, DocAnnualMVR as AnnualMVR";
                    strSQL += " from Driver";
                    strSQL += " Left join ServiceContract on ContractID = ServiceContract.ID";
                    // The subquery keeps only checked map rows for service item 13, so the join
                    // only matches contracts where that item is checked.
                    strSQL += " Left join (select serviceitemid,servicecontractid from contractservicemap where serviceitemid=13 and Checked = 1) csm on servicecontract.id=csm.servicecontractid";
                    strSQL += " Left join Customer on ServiceContract.CustomerID = Customer.ID";
                    // Terminated drivers are left out. BETWEEN includes both ends, so drivers
                    // expiring exactly on the start or end value are listed.
                    strSQL += " where Terminated = 0 and MVRExpire between @startDate and @endDate";
                    // This keeps only drivers whose contract has item 13 checked. With this box
                    // ticked, every returned row therefore shows 'Yes' in the service column.
                    if (chkAutoMVR.Checked)
                        strSQL += " and ContractID in (select ContractServiceMap.ServiceContractID from ContractServiceMap where ServiceItemID = 13 and Checked = 1)";
                    // These conditions test columns from the left-joined tables. Rows with no
                    // contract or customer have nulls there, fail the test, and drop out.
                    if (chkActiveClientsOnly.Checked)
                        strSQL += " and customer.InActive = 0 and ServiceContract.Status = 'Active' ";

                    cmd.CommandText = strSQL;
                    // Both dates are sent as typed DateTime parameters instead of being
                    // concatenated into the SQL text.
                    cmd.Parameters.Add(new SqlParameter("@startDate", SqlDbType.DateTime)).Value = dtStart.Value;
                    cmd.Parameters.Add(new SqlParameter("@endDate", SqlDbType.DateTime)).Value = dtEnd.Value;
                    sdr = cmd.ExecuteReader();

                    while (sdr.Read())
                    {
                        // Rows.Add() appends an empty row and returns its index, which is used to
                        // address the cells of that new row.
                        row = dgItems.Rows.Add();
                        dgItems.Rows[(int)row].Cells[0].Value = sdr["CustomerName"];
                        // SqlDataReader looks up column names case-insensitively when there is no
                        // exact match, so "DriverId" finds the DriverID alias.
                        dgItems.Rows[(int)row].Cells[1].Value = sdr["DriverId"];
                        dgItems.Rows[(int)row].Cells[2].Value = sdr["DriverName"];
                        // The expiry value is converted to a date before it is stored, so the "d"
                        // format of column 3 applies to it.
                        dgItems.Rows[(int)row].Cells[3].Value = Conversion.ToDate(sdr["MVRExpire"]);
                        dgItems.Rows[(int)row].Cells[4].Value = sdr["hasservice"];
                        // A null document flag shows as "No". For a boolean value,
                        // NotObject(false) is true, which also gives "No", while true gives "Yes".
                        // The same three-way test is used for columns 6 and 7.
                        if (sdr["MVRReleaseForm"] == DBNull.Value)
                        {
                            dgItems.Rows[(int)row].Cells[5].Value = "No";
                        }
                        else if (Conversions.ToBoolean(Operators.NotObject(sdr["MVRReleaseForm"])))
                        {
                            dgItems.Rows[(int)row].Cells[5].Value = "No";
                        }
                        else
                        {
                            dgItems.Rows[(int)row].Cells[5].Value = "Yes";
                        }

                        if (sdr["OrginalMVR"] == DBNull.Value)
                        {
                            dgItems.Rows[(int)row].Cells[6].Value = "No";
                        }
                        else if (Conversions.ToBoolean(Operators.NotObject(sdr["OrginalMVR"])))
                        {
                            dgItems.Rows[(int)row].Cells[6].Value = "No";
                        }
                        else
                        {
                            dgItems.Rows[(int)row].Cells[6].Value = "Yes";
                        }

                        if (sdr["AnnualMVR"] == DBNull.Value)
                        {
                            dgItems.Rows[(int)row].Cells[7].Value = "No";
                        }
                        else if (Conversions.ToBoolean(Operators.NotObject(sdr["AnnualMVR"])))
                        {
                            dgItems.Rows[(int)row].Cells[7].Value = "No";
                        }
                        else
                        {
                            dgItems.Rows[(int)row].Cells[7].Value = "Yes";
                        }
                    }
                    // This sizes every column to its header and cell contents once, after all rows
                    // have been added.
                    dgItems.AutoResizeColumns();
                    sdr.Close();
                    Cursor.Current = Cursors.Default;
                }
                catch (Exception ex)
                {
                    var excep = ex;
                    // Any failure while opening the connection, running the query or filling the
                    // grid is passed to HandleException with this message, and the grid keeps
                    // whatever rows were added before the failure.
                    this.HandleException("Unable to load DACH drivers.", excep);
                }
                finally
                {
                    conn.Close();
                }
            }
        }

        /// <summary>
        /// Rebuilds the grid as seven DACH columns using the same steps as LoadGridMVR. The queried
        /// columns and the service item differ, and only CDL drivers are included. Cell 1 again
        /// holds the driver ID, which the double-click handler needs.
        /// </summary>
        public void LoadGridDACH()
        {
            var cmd = new SqlCommand();
            SqlDataReader sdr;
            string strSQL;
            long row = 0L;
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                try
                {
                    conn.Open();
                    Cursor.Current = Cursors.WaitCursor;
                    cmd.Connection = conn;
                    dgItems.Rows.Clear();
                    // Seven columns drop the eighth column left by an MVR search, because
                    // ColumnCount removes columns above the new count.
                    dgItems.ColumnCount = 7;
                    dgItems.AllowUserToDeleteRows = false;
                    dgItems.AllowUserToOrderColumns = false;
                    dgItems.AllowUserToAddRows = false;

                    // columns
                    dgItems.Columns[0].HeaderText = "Customer Name";
                    dgItems.Columns[0].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[0].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[0].ReadOnly = true;
                    dgItems.Columns[1].HeaderText = "DriverId";
                    dgItems.Columns[1].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[1].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[1].ReadOnly = true;
                    dgItems.Columns[2].HeaderText = "Driver Name";
                    dgItems.Columns[2].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[2].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[2].ReadOnly = true;
                    dgItems.Columns[3].HeaderText = "Annual DACH Expire";
                    dgItems.Columns[3].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[3].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[3].ReadOnly = true;
                    dgItems.Columns[3].DefaultCellStyle.Format = "d";
                    dgItems.Columns[4].HeaderText = "Auto DACH Service Item";
                    dgItems.Columns[4].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[4].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[4].ReadOnly = true;
                    dgItems.Columns[5].HeaderText = "DACH Release Form";
                    dgItems.Columns[5].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[5].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[5].ReadOnly = true;
                    dgItems.Columns[6].HeaderText = "Pre EMP DACH Query";
                    dgItems.Columns[6].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[6].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[6].ReadOnly = true;
                    // db resizement not working so fixed
                    dgItems.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None;
                    dgItems.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None;
                    dgItems.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;

                    // The AnnualDashExpire column is given the alias AnnualDACHExpire, and the
                    // read loop uses that alias.
                    strSQL = "select customer.name as CustomerName ,driver.ID as DriverID, driver.LastName + ', ' +   driver.FirstName as DriverName, Driver.AnnualDashExpire as AnnualDACHExpire,";
                    strSQL += " case when isnull(csm.serviceitemid,0)=0 then 'No' else 'Yes' end as 'hasservice'";
                    strSQL += " ,driver.DACHReleaseForm as DACHReleaseForm, driver.docPreEmpDachQuery as PreEmpDachQuery";
                    strSQL += " from Driver";
                    strSQL += " Left join ServiceContract on ContractID = ServiceContract.ID";
                    // This works like the MVR query, but it tests service item 81 to decide the
                    // 'Yes'/'No' value in hasservice.
                    strSQL += " Left join (select serviceitemid,servicecontractid from contractservicemap where serviceitemid=81 and Checked = 1) csm on servicecontract.id=csm.servicecontractid";
                    strSQL += " Left Join Customer on ServiceContract.CustomerID = Customer.ID";
                    // On top of the MVR conditions, only rows with CDL = 1 are returned.
                    strSQL += " where Terminated = 0 and AnnualDashExpire between @startDate and @endDate and CDL = 1";
                    // This keeps only drivers whose contract has item 81 checked, so every row
                    // then shows 'Yes' in the service column.
                    if (chkAutoDACH.Checked)
                        strSQL += " and ContractID in (select ContractServiceMap.ServiceContractID from ContractServiceMap where ServiceItemID = 81 and Checked = 1)";
                    if (chkActiveClientsOnly.Checked)
                        strSQL += " and customer.InActive = 0 and ServiceContract.Status = 'Active' ";

                    cmd.CommandText = strSQL;
                    cmd.Parameters.Add(new SqlParameter("@startDate", SqlDbType.DateTime)).Value = dtStart.Value;
                    cmd.Parameters.Add(new SqlParameter("@endDate", SqlDbType.DateTime)).Value = dtEnd.Value;
                    sdr = cmd.ExecuteReader();
                    while (sdr.Read())
                    {
                        row = dgItems.Rows.Add();
                        dgItems.Rows[(int)row].Cells[0].Value = sdr["CustomerName"];
                        dgItems.Rows[(int)row].Cells[1].Value = sdr["DriverID"];
                        dgItems.Rows[(int)row].Cells[2].Value = sdr["DriverName"];
                        dgItems.Rows[(int)row].Cells[3].Value = Conversion.ToDate(sdr["AnnualDACHExpire"]);
                        dgItems.Rows[(int)row].Cells[4].Value = sdr["hasservice"];
                        // This maps the release-form flag to text: null or false gives "No", and
                        // true gives "Yes". The pre-employment query column uses the same mapping.
                        if (sdr["DACHReleaseForm"] == DBNull.Value)
                        {
                            dgItems.Rows[(int)row].Cells[5].Value = "No";
                        }
                        else if (Conversions.ToBoolean(Operators.NotObject(sdr["DACHReleaseForm"])))
                        {
                            dgItems.Rows[(int)row].Cells[5].Value = "No";
                        }
                        else
                        {
                            dgItems.Rows[(int)row].Cells[5].Value = "Yes";
                        }

                        if (sdr["PreEmpDachQuery"] == DBNull.Value)
                        {
                            dgItems.Rows[(int)row].Cells[6].Value = "No";
                        }
                        else if (Conversions.ToBoolean(Operators.NotObject(sdr["PreEmpDachQuery"])))
                        {
                            dgItems.Rows[(int)row].Cells[6].Value = "No";
                        }
                        else
                        {
                            dgItems.Rows[(int)row].Cells[6].Value = "Yes";
                        }
                    }
                    dgItems.AutoResizeColumns();
                    sdr.Close();
                    Cursor.Current = Cursors.Default;
                }
                catch (Exception ex)
                {
                    var excep = ex;
                    this.HandleException("Unable to load DACH drivers.", excep);
                }
                finally
                {
                    conn.Close();
                }
            }
        }

        /// <summary>
        /// Each button reloads the grid with its own layout, so the last button pressed decides
        /// which column set is on screen.
        /// </summary>
        private void btnSearchDach_Click(object sender, EventArgs e)
        {
            LoadGridDACH();
        }

        private void btnSearchMVR_Click(object sender, EventArgs e)
        {
            LoadGridMVR();
        }

        /// <summary>
        /// Runs when the form is first shown. It checks access, sets the default date range, and
        /// leaves the grid empty until a search button is pressed.
        /// </summary>
        private void MVRDACHNavigator_Load(object sender, EventArgs e)
        {
            // GeneratePermissionFunc returns a function that takes a permission name and returns a
            // bool, and that function is called below.
            var hasPermission = User.current.GeneratePermissionFunc();
            if (!hasPermission("ServiceContracts-MVRDACHNavigator"))
            {
                // Close is called without a return, so the code below still runs on a form that is
                // closing.
                MessageBox.Show("You do not have Permission to View this Page Please contact your adminstrator for access to it");
                Close();
            }

            // The start date is the first day of the current month. For example, on the 17th it is
            // set to the 1st of the same month.
            dtStart.Value = new DateTime(DateAndTime.Today.Year, DateAndTime.Today.Month, 1);
            // The end date is today plus seven days, minus the value JR.GetValue returns for
            // today's DayOfWeek number as a string (0 for Sunday through 6 for Saturday).
            dtEnd.Value = DateAndTime.Today.AddDays(7d - JR.GetValue(Conversions.ToString((int)DateTime.Today.DayOfWeek)));
            // The grid starts with no rows, and no query runs until a search button is clicked.
            dgItems.Rows.Clear();
        }

        /// <summary>
        /// Opens the driver editor for the double-clicked row. This works for both layouts because
        /// both loaders put the driver ID in column 1.
        /// </summary>
        private void dgItems_CellContentDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // A RowIndex of -1 means the column header was double-clicked, and the header has no
            // driver ID.
            if (e.RowIndex == -1)
                return;

            var hasPermission = User.current.GeneratePermissionFunc();
            // The single | and & operators evaluate every permission check with no short-circuit.
            // The result needs service-contract edit or view, and also driver entry/edit.
            bool serviceContract = hasPermission("Service Contract Entry/Edit") | hasPermission("Service Contract View");
            bool driver = hasPermission("Driver Entry/Edit");

            // Without both permissions the double-click is ignored silently, with no message
            // shown.
            if (!(serviceContract & driver))
                return;

            var row = dgItems.Rows[e.RowIndex];
            // Cell 1 holds the driver ID written by whichever loader filled the grid, and it is
            // converted to an integer for LoadById.
            object driverId = row.Cells[1].Value;
            // The editor is shown with ServiceContractEntry_OBDAVIO as the owner form, and it is
            // told which driver to load only after ShowModal has been called.
            GUI.My.MyProject.Forms.DriverEntry.ShowModal((Form)GUI.My.MyProject.Forms.ServiceContractEntry_OBDAVIO);
            GUI.My.MyProject.Forms.DriverEntry.LoadById(Conversions.ToInteger(driverId));
        }
    }
}
