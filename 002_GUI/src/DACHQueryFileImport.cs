/*
 * Lets the user pick an .xlsx file and imports the first worksheet row by row into DriverDACHQuery
 * records, then updates the linked Driver row's DACH status. Browse shows the file dialog, and
 * FileOk copies the chosen path into the text box. Import opens the workbook through Excel interop
 * and reads the used range into a 2-D array. For each row it runs a combined UPDATE/SELECT that
 * returns the linked driver ID, then picks a Driver update from the status columns. For some
 * statuses it calls a helper that queues a notification email and sets a sent flag, so that helper
 * skips that query key and driver on later imports.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Excel = Microsoft.Office.Interop.Excel;
using Logic;

namespace GUI
{
    /// <summary>
    /// Each control field sits behind a property whose setter moves the event handler from the old
    /// control to the new one. The assignments in InitializeComponent are therefore what connects
    /// the Click and FileOk handlers.
    /// </summary>
    [DesignerGenerated()]
    public class DACHQueryFileImport : Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes base.Dispose run even if disposing the component container
            // throws.
            try
            {
                // Only the designer container is disposed here; controls added to Controls are
                // disposed by the base Form.
                if (disposing && components != null)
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
        private IContainer components;

        /// <summary>
        /// Holds the workbook path; FileOk writes it and btnImport_Click reads it.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("txtFileName")]
        private TextBox _txtFileName;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label1")]
        private Label _Label1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnBrowse")]
        private Button _btnBrowse;

        /// <summary>
        /// Assigning this through btnImport attaches btnImport_Click, which does the whole import.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnImport")]
        private Button _btnImport;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnExit")]
        private Button _btnExit;

        /// <summary>
        /// Its FileOk event is the only path by which a browsed file name reaches the text box.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("OpenFileDialog1")]
        private OpenFileDialog _OpenFileDialog1;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DACHQueryFileImport));
            txtFileName = new TextBox();
            Label1 = new Label();
            btnBrowse = new Button();
            btnImport = new Button();
            btnExit = new Button();
            OpenFileDialog1 = new OpenFileDialog();
            SuspendLayout();
            // 
            // txtFileName
            // 
            txtFileName.Location = new System.Drawing.Point(71, 17);
            txtFileName.Name = "txtFileName";
            txtFileName.Size = new System.Drawing.Size(664, 20);
            txtFileName.TabIndex = 447;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(8, 21);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(57, 13);
            Label1.TabIndex = 446;
            Label1.Text = "File Name:";
            // 
            // btnBrowse
            // 
            btnBrowse.Location = new System.Drawing.Point(741, 16);
            btnBrowse.Name = "btnBrowse";
            btnBrowse.Size = new System.Drawing.Size(96, 21);
            btnBrowse.TabIndex = 445;
            btnBrowse.Text = "Browse";
            btnBrowse.UseVisualStyleBackColor = true;
            // 
            // btnImport
            // 
            btnImport.Location = new System.Drawing.Point(625, 101);
            btnImport.Name = "btnImport";
            btnImport.Size = new System.Drawing.Size(103, 29);
            btnImport.TabIndex = 448;
            btnImport.Text = "Import";
            btnImport.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Location = new System.Drawing.Point(734, 101);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(103, 29);
            btnExit.TabIndex = 449;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // OpenFileDialog1
            // 
            OpenFileDialog1.FileName = "OpenFileDialog1";
            // 
            // DACHQueryFileImport
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(861, 151);
            this.Controls.Add(btnExit);
            this.Controls.Add(txtFileName);
            this.Controls.Add(Label1);
            this.Controls.Add(btnBrowse);
            this.Controls.Add(btnImport);
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.Name = "DACHQueryFileImport";
            this.Text = "DACH Query File Import";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual TextBox txtFileName
        {
            get
            {
                return _txtFileName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFileName = value;
            }
        }

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual Button btnBrowse
        {
            get
            {
                return _btnBrowse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each set. Removing it still detaches the earlier
                // subscription because delegates compare equal by target and method.
                EventHandler value1 = new EventHandler(btnBrowse_Click);
                if (_btnBrowse != null)
                {
                    _btnBrowse.Click -= value1;
                }

                // The old button is unhooked before the field is replaced and the new one is
                // hooked after, so at most one button raises btnBrowse_Click.
                _btnBrowse = value;
                if (_btnBrowse != null)
                {
                    _btnBrowse.Click += value1;
                }
            }
        }

        internal virtual Button btnImport
        {
            get
            {
                return _btnImport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnImport_Click);
                if (_btnImport != null)
                {
                    _btnImport.Click -= value1;
                }

                _btnImport = value;
                if (_btnImport != null)
                {
                    _btnImport.Click += value1;
                }
            }
        }

        internal virtual Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnExit_Click);
                if (_btnExit != null)
                {
                    _btnExit.Click -= value1;
                }

                _btnExit = value;
                if (_btnExit != null)
                {
                    _btnExit.Click += value1;
                }
            }
        }

        internal virtual OpenFileDialog OpenFileDialog1
        {
            get
            {
                return _OpenFileDialog1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same swap pattern as the buttons, for the dialog's FileOk event.
                System.ComponentModel.CancelEventHandler value1 = new System.ComponentModel.CancelEventHandler(OpenFileDialog1_FileOk);
                if (_OpenFileDialog1 != null)
                {
                    _OpenFileDialog1.FileOk -= value1;
                }

                _OpenFileDialog1 = value;
                if (_OpenFileDialog1 != null)
                {
                    _OpenFileDialog1.FileOk += value1;
                }
            }
        }

        /// <summary>
        /// InitializeComponent assigns every control through its property, which also wires all the
        /// event handlers.
        /// </summary>
        public DACHQueryFileImport()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Title and filter are reset on every click, and the filter limits the list to *.xlsx. The
        /// ShowDialog result is ignored; the path only reaches the text box through FileOk, so a
        /// cancelled dialog leaves it unchanged.
        /// </summary>
        private void btnBrowse_Click(object sender, EventArgs e)
        {
            OpenFileDialog1.Title = "Please Select EDI txt File to Import";
            OpenFileDialog1.Filter = "Excel Files|*.xlsx;";
            OpenFileDialog1.ShowDialog();
        }

        /// <summary>
        /// FileOk fires only when the user confirms a file, before the dialog closes.
        /// </summary>
        private void OpenFileDialog1_FileOk(object sender, System.ComponentModel.CancelEventArgs e)
        {
            txtFileName.Text = OpenFileDialog1.FileName.ToString();
        }

        /// <summary>
        /// Disposing the form also closes it.
        /// </summary>
        private void btnExit_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        /// <summary>
        /// Reads the workbook, updates one DriverDACHQuery row per data row, then adjusts the
        /// Driver row and may queue emails. An empty path does nothing silently. A missing file
        /// shows a message. Any exception from Excel, SQL or the email helpers is caught below and
        /// shown as its full text.
        /// </summary>
        private void btnImport_Click(object sender, EventArgs e)
        {
            try
            {
                // Operators.CompareString treats a null string as empty, so both null and "" skip
                // the import without any message.
                if (Operators.CompareString(txtFileName.Text, "", false) != 0)
                {
                    if (System.IO.File.Exists(txtFileName.Text))
                    {
                        Microsoft.Office.Interop.Excel.Application xlApp;
                        Excel.Workbooks xlWorkbooks;
                        Microsoft.Office.Interop.Excel.Workbook xlWorkBook;
                        Excel.Worksheet xlWorkSheet;
                        Excel.Sheets xlWorkSheets;
                        Excel.Range rng;

                        //Connect to Excel
                        xlApp = new Microsoft.Office.Interop.Excel.Application();

                        // With alerts off, Excel does not raise prompts in the hidden instance
                        // that would wait for a user.
                        xlApp.DisplayAlerts = false;
                        xlWorkbooks = xlApp.Workbooks;
                        //Open the workbook
                        xlWorkBook = xlWorkbooks.Open(txtFileName.Text, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value);
                        xlApp.Visible = false;
                        xlWorkSheets = xlWorkBook.Sheets;
                        // Excel sheet indexes start at 1, so this is the first worksheet in tab
                        // order.
                        xlWorkSheet = (Excel.Worksheet)xlWorkSheets[1];
                        // UsedRange starts at the first used cell, so array row 1 is the first
                        // used row, which is not necessarily sheet row 1.
                        rng = xlWorkSheet.UsedRange;
                        // Reassigned for every processed row from the scalar returned by SqlCmd.
                        long DriverID = 0;

                        using (var SqlConn = new SqlConnection(Database.ConnectionString))
                        {
                            SqlConn.Open();
                            // One command is reused for all rows. Its parameters are created once
                            // here with placeholder values and overwritten for each row.
                            var SqlCmd = new SqlCommand("", SqlConn);
                            var SqlCmdDriver = new SqlCommand("UPDATE Driver SET DPQDACHStatus=@DPQDACHStatus,DPQDACHDate=GETDATE(),DPQDACHBy='IMPORT' WHERE ID=@DriverID", SqlConn);
                            // The batch updates by QueryKey and then selects the row's DriverID.
                            // ExecuteScalar returns the SELECT value because the UPDATE produces
                            // no result set. ISNULL turns a missing driver link into 0.
                            SqlCmd.CommandText = "UPDATE DriverDACHQuery SET FirstName=@FirstName, LastName=@LastName, Country=@Country, State=@State, Number=@Number, Employer=@Employer, DBA=@DBA, DOT=@DOT, QueryStatus=@QueryStatus, QueryResult=@QueryResult, ConductedBy=@ConductedBy, QueryType=@QueryType, QuerySubmitted=@QuerySubmitted, QueryCompleted=@QueryCompleted, EditedDate=GETDATE() WHERE QueryKey=@QueryKey; SELECT ISNULL(DriverID,0) FROM DriverDACHQuery WHERE QueryKey=@QueryKey;";
                            SqlCmd.Parameters.AddWithValue("QueryKey", "");
                            SqlCmd.Parameters.AddWithValue("FirstName", "");
                            SqlCmd.Parameters.AddWithValue("LastName", "");
                            SqlCmd.Parameters.AddWithValue("Country", "");
                            SqlCmd.Parameters.AddWithValue("State", "");
                            SqlCmd.Parameters.AddWithValue("Number", "");
                            SqlCmd.Parameters.AddWithValue("Employer", "");
                            SqlCmd.Parameters.AddWithValue("DBA", "");
                            SqlCmd.Parameters.AddWithValue("DOT", "");
                            SqlCmd.Parameters.AddWithValue("QueryStatus", "");
                            SqlCmd.Parameters.AddWithValue("QueryResult", "");
                            SqlCmd.Parameters.AddWithValue("ConductedBy", "");
                            SqlCmd.Parameters.AddWithValue("QueryType", "");
                            SqlCmd.Parameters.AddWithValue("QuerySubmitted", "");
                            SqlCmd.Parameters.AddWithValue("QueryCompleted", "");


                            // SqlCmdDriver is also reused for every row; only its values and, in
                            // one branch, its text change.
                            SqlCmdDriver.Parameters.AddWithValue("DriverID", 0);

                            SqlCmdDriver.Parameters.AddWithValue("DPQDACHStatus", "");
                            // AnnualDashExpire and docPreEmpDachQuery appear only in the longer
                            // command text used for the not-prohibited case. They are declared now
                            // so that branch only sets values.
                            SqlCmdDriver.Parameters.AddWithValue("AnnualDashExpire", "9/9/9998");
                            SqlCmdDriver.Parameters.AddWithValue("docPreEmpDachQuery", 1);
                            // With the default value type, a multi-cell range comes back as a
                            // 1-based object[,] indexed [row, column]. The cast assumes the used
                            // range spans more than one cell.
                            object[,] valueArray = (object[,])rng.get_Value(Excel.XlRangeValueDataType.xlRangeValueDefault);

                            // An empty sheet gives a null value here, so nothing is imported but
                            // the finish message still appears.
                            if (valueArray != null)
                            {
                                // The array is 1-based, so the upper bound equals the number of
                                // rows in the used range.
                                int Last = valueArray.GetUpperBound(0);

                                // Rows 1 to 4 of the used range are skipped. If the range starts
                                // at A1, processing begins at sheet row 5; a range of four rows or
                                // fewer runs no iterations.
                                for (int i = 5, loopTo = Last; i <= loopTo; i++)
                                {
                                    // The first row with an empty column 1 ends the whole import.
                                    // With keys in rows 5 and 6, a blank row 7 and a key in row 8,
                                    // row 8 is never read.
                                    if (Operators.CompareString(Conversions.ToString(valueArray[i, 1]), "", false) != 0)
                                    {
                                        // Column order maps to parameters: 1 QueryKey, 2
                                        // FirstName, 3 LastName, up to 14 QuerySubmitted. Each
                                        // cell is converted to a string, and a null conversion
                                        // result becomes "".
                                        SqlCmd.Parameters["QueryKey"].Value = Conversions.ToString(valueArray[i, 1]);
                                        SqlCmd.Parameters["FirstName"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 2]) == null, "", Conversions.ToString(valueArray[i, 2])));
                                        SqlCmd.Parameters["LastName"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 3]) == null, "", Conversions.ToString(valueArray[i, 3])));
                                        SqlCmd.Parameters["Country"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 4]) == null, "", Conversions.ToString(valueArray[i, 4])));
                                        SqlCmd.Parameters["State"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 5]) == null, "", Conversions.ToString(valueArray[i, 5])));
                                        SqlCmd.Parameters["Number"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 6]) == null, "", Conversions.ToString(valueArray[i, 6])));
                                        SqlCmd.Parameters["Employer"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 7]) == null, "", Conversions.ToString(valueArray[i, 7])));
                                        SqlCmd.Parameters["DBA"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 8]) == null, "", Conversions.ToString(valueArray[i, 8])));
                                        SqlCmd.Parameters["DOT"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 9]) == null, "", Conversions.ToString(valueArray[i, 9])));
                                        SqlCmd.Parameters["QueryStatus"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 10]) == null, "", Conversions.ToString(valueArray[i, 10])));
                                        SqlCmd.Parameters["QueryResult"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 11]) == null, "", Conversions.ToString(valueArray[i, 11])));
                                        SqlCmd.Parameters["ConductedBy"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 12]) == null, "", Conversions.ToString(valueArray[i, 12])));
                                        SqlCmd.Parameters["QueryType"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 13]) == null, "", Conversions.ToString(valueArray[i, 13])));
                                        SqlCmd.Parameters["QuerySubmitted"].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversions.ToString(valueArray[i, 14]) == null, "", Conversions.ToString(valueArray[i, 14])));
                                        // Column 15 is passed as the raw cell value, so a date
                                        // cell stays a date value. A blank cell stores NULL in
                                        // QueryCompleted.
                                        if (Operators.CompareString(Conversions.ToString(valueArray[i, 15]), "", false) != 0)
                                        {
                                            SqlCmd.Parameters["QueryCompleted"].Value = RuntimeHelpers.GetObjectValue(valueArray[i, 15]);
                                        }
                                        else
                                        {
                                            SqlCmd.Parameters["QueryCompleted"].Value = DBNull.Value;
                                        }

                                        // Runs this row's UPDATE/SELECT. The scalar is converted
                                        // to a string, passed to JR.GetValue, and the returned
                                        // value is rounded to a long.
                                        DriverID = (long)Math.Round(JR.GetValue(Conversions.ToString(SqlCmd.ExecuteScalar())));
                                        // Result holds column 10 (the QueryStatus value) and
                                        // ProhibitedStatus holds column 11 (the QueryResult
                                        // value). These two drive the branch below.
                                        string Result = Conversions.ToString(Interaction.IIf(Conversions.ToString(valueArray[i, 10]) == null, "", Conversions.ToString(valueArray[i, 10])));
                                        string ProhibitedStatus = Conversions.ToString(Interaction.IIf(Conversions.ToString(valueArray[i, 11]) == null, "", Conversions.ToString(valueArray[i, 11])));

                                        SqlCmdDriver.Parameters["DriverID"].Value = DriverID;
                                        // The text is reset on every row because the
                                        // not-prohibited branch swaps in a longer statement.
                                        // Without this reset, later rows in other branches would
                                        // also rewrite AnnualDashExpire and docPreEmpDachQuery.
                                        SqlCmdDriver.CommandText = "UPDATE Driver SET DPQDACHStatus=@DPQDACHStatus,DPQDACHDate=GETDATE(),DPQDACHBy='IMPORT' WHERE ID=@DriverID";

                                        // Every branch needs a linked driver (DriverID above 0)
                                        // and an exact, case-sensitive status match. Rows that
                                        // match no branch update only DriverDACHQuery.
                                        if (DriverID > 0 & Operators.CompareString(Result, "Pending driver consent", false) == 0)
                                        {
                                            SqlCmdDriver.Parameters["DPQDACHStatus"].Value = "Electronic Consent Requested";
                                            SqlCmdDriver.ExecuteNonQuery();
                                            // The email helper opens its own connection, so the
                                            // loop's connection and commands are left as they are.
                                            CreateEmail_EConsentRequested(Conversions.ToString(valueArray[i, 1]), DriverID);
                                        }
                                        else if (DriverID > 0 & Operators.CompareString(Result, "Canceled", false) == 0)
                                        {
                                            // The sheet value "Canceled" is stored on the driver
                                            // as "Cancelled".
                                            SqlCmdDriver.Parameters["DPQDACHStatus"].Value = "Cancelled";
                                            SqlCmdDriver.ExecuteNonQuery();
                                        }
                                        else if (DriverID > 0 & Operators.CompareString(Result, "Completed", false) == 0 & Operators.CompareString(ProhibitedStatus, "Driver Prohibited", false) == 0)
                                        {
                                            // Both conditions must hold: column 10 is "Completed"
                                            // and column 11 is "Driver Prohibited".
                                            SqlCmdDriver.Parameters["DPQDACHStatus"].Value = "DACH Completed - Driver Prohibited";
                                            SqlCmdDriver.ExecuteNonQuery();
                                            CreateEmail_Prohibited(Conversions.ToString(valueArray[i, 1]), DriverID);
                                        }
                                        else if (DriverID > 0 & Operators.CompareString(Result, "Completed", false) == 0 & Operators.CompareString(ProhibitedStatus, "Driver Not Prohibited", false) == 0)
                                        {
                                            // Sets AnnualDashExpire to one year after the
                                            // QueryCompleted value just written. If column 15 was
                                            // blank, that value is DBNull and DATEADD yields NULL.
                                            SqlCmdDriver.CommandText = "UPDATE Driver SET DPQDACHStatus=@DPQDACHStatus,DPQDACHDate=GETDATE(),DPQDACHBy='IMPORT',AnnualDashExpire=DATEADD(YEAR,1,@AnnualDashExpire),docPreEmpDachQuery=@docPreEmpDachQuery WHERE ID=@DriverID";
                                            SqlCmdDriver.Parameters["AnnualDashExpire"].Value = SqlCmd.Parameters["QueryCompleted"].Value;
                                            // True is sent as a bit value for docPreEmpDachQuery.
                                            SqlCmdDriver.Parameters["docPreEmpDachQuery"].Value = true;
                                            SqlCmdDriver.Parameters["DPQDACHStatus"].Value = "DACH Completed - Driver Not Prohibited";
                                            SqlCmdDriver.ExecuteNonQuery();
                                        }

                                    }
                                    else
                                        break;

                                }
                            }

                            // The workbook is closed before Quit so the hidden Excel instance can
                            // shut down.
                            xlWorkBook.Close(Missing.Value, Missing.Value, Missing.Value);

                            xlApp.UserControl = true;
                            xlApp.Quit();
                            // Each interop object is released so its runtime callable wrapper no
                            // longer holds the Excel process.
                            ReleaseComObject(rng);
                            ReleaseComObject(xlWorkSheets);
                            ReleaseComObject(xlWorkSheet);
                            ReleaseComObject(xlWorkBook);
                            ReleaseComObject(xlWorkbooks);
                            ReleaseComObject(xlApp);
                        }

                        // Shown whenever the loop finishes, including when no rows were processed.
                        Interaction.MsgBox("Finished Processing File.", MsgBoxStyle.OkOnly, "Complete");
                    }
                    else
                    {
                        Interaction.MsgBox("File Not Found!", MsgBoxStyle.OkOnly, "File Not Found");
                    }
                }
            }
            catch (Exception ex)
            {
                // The VB project error state is set and then cleared around showing the full
                // exception text.
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                MessageBox.Show(err.ToString());
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Queues a single notification for a prohibited driver. It uses the first Company row's
        /// sender, subject and body template, fills in driver details, then sets
        /// ProhibitedEmailSent. It returns silently when no template row or sender address exists,
        /// or when the query row was already flagged.
        /// </summary>
        private void CreateEmail_Prohibited(string QueryKey, long DriverID)
        {
            using (var SqlConn = new SqlConnection(Database.ConnectionString))
            {
                string EmailToAdmin = "support@company.example";

                // The LEFT JOIN keeps the Company row even when no CompanyEmails row matches, and
                // then the address is null.
                SqlCommand SqlCmd = new SqlCommand("SELECT e.Address,c.emailDACHProhibitedSubject,emailDACHProhibitedBody\r\n" + "            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailDACHProhibitedFromId", SqlConn);

                SqlConn.Open();
                string FromAddress;
                string Subject;
                string Body;
                using (SqlDataReader SqlRead = SqlCmd.ExecuteReader())
                {
                    if (SqlRead.Read() == false || string.IsNullOrEmpty(Conversions.ToString(SqlRead[0])))
                        return;
                    FromAddress = Conversions.ToString(SqlRead[0]);
                    Subject = Conversions.ToString(SqlRead[1]);
                    Body = Conversions.ToString(SqlRead[2]);
                }

                string DriverName = "";
                string CustomerName = "";
                string ContractID = "";
                // The driver name is built as "Last, First Middle Suffix", using empty strings for
                // a missing middle name or suffix. The ProhibitedEmailSent filter makes a repeat
                // call for the same key and driver find no row and return early.
                SqlCmd = new SqlCommand(("SELECT \r\n" + "\t\t\tDriver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName,'') + ' ' + ISNULL(driver.Suffix,'') AS DriverName,\r\n" + "\t\t\tDriver.SSN,Customer.Name AS CustomerName,ServiceContract.ID AS ContractID\r\n" + "            FROM DriverDACHQuery LEFT JOIN Driver ON DriverDACHQuery.DriverID=Driver.ID LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\n" + "            WHERE DriverDACHQuery.QueryKey=@ID AND DriverDACHQuery.DriverID=@DriverID AND ISNULL(ProhibitedEmailSent,0)=0"), SqlConn);
                SqlCmd.Parameters.AddWithValue("ID", QueryKey);
                SqlCmd.Parameters.AddWithValue("DriverID", DriverID);
                using (SqlDataReader SqlRead = SqlCmd.ExecuteReader())
                {
                    // SSN is used as the presence check. A DriverDACHQuery row with no matching
                    // Driver yields a null SSN and ends the method.
                    if (SqlRead.Read() == false || Information.IsDBNull(RuntimeHelpers.GetObjectValue(SqlRead[1])))
                        return;
                    DriverName = Conversions.ToString(SqlRead["DriverName"]);
                    CustomerName = Conversions.ToString(SqlRead["CustomerName"]);
                    ContractID = Conversions.ToString(SqlRead["ContractID"]);
                }

                // The email goes to the fixed address in EmailToAdmin, not to the driver.
                string EmailTo = EmailToAdmin;


                // Four #TOKEN# placeholders in the body are replaced. The subject gets " - " and
                // the driver name appended, so subject S and name N give "S - N".
                Body = Body.Replace("#DRIVERNAME#", DriverName).Replace("#DRIVERID#", Conversions.ToString(DriverID)).Replace("#CUSTOMERNAME#", CustomerName).Replace("#CONTRACTID#", ContractID);
                Subject = Subject + " - " + DriverName;

                // The email record is created on the same open connection, before the sent flag is
                // set below.
                var ES = new AutomationServer_EmailsSent()
                {
                    EmailTo = EmailTo,
                    EmailSubject = Subject,
                    EmailFrom = FromAddress,
                    EmailFromName = FromAddress,
                    EmailBody = Body,
                    KeepSubject = true
                }; ES.Create(SqlConn);

                // Record update such that emails aren't sent more than once
                SqlCmd = new SqlCommand("UPDATE DriverDACHQuery SET ProhibitedEmailSent=1,ProhibitedEmailSentDate=GETDATE() WHERE DriverDACHQuery.QueryKey=@ID AND DriverDACHQuery.DriverID=@DriverID", SqlConn);
                SqlCmd.Parameters.AddWithValue("ID", QueryKey);
                SqlCmd.Parameters.AddWithValue("DriverID", DriverID);
                SqlCmd.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Works like CreateEmail_Prohibited but uses the e-consent template and the
        /// EConsentEmailSent flag. The driver name is "First Last", and the email goes to the
        /// driver's own address.
        /// </summary>
        private void CreateEmail_EConsentRequested(string QueryKey, long DriverID)
        {
            using (var SqlConn = new SqlConnection(Database.ConnectionString))
            {
                string EmailTo = "support@company.example";

                SqlCommand SqlCmd = new SqlCommand("SELECT e.Address,c.emailDACHEConsentRequestedSubject,emailDACHEConsentRequestedBody\r\n" + "            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailDACHEConsentRequestedFromID", SqlConn);

                SqlConn.Open();
                string FromAddress;
                string Subject;
                string Body;
                using (SqlDataReader SqlRead = SqlCmd.ExecuteReader())
                {
                    if (SqlRead.Read() == false || string.IsNullOrEmpty(Conversions.ToString(SqlRead[0])))
                        return;
                    FromAddress = Conversions.ToString(SqlRead[0]);
                    Subject = Conversions.ToString(SqlRead[1]);
                    Body = Conversions.ToString(SqlRead[2]);
                }

                string DriverName = "";
                string CustomerName = "";
                string ContractID = "";
                SqlCmd = new SqlCommand(("SELECT \r\n" + "\t\t\tDriver.FirstName + ' ' + Driver.LastName AS DriverName,\r\n" + "\t\t\tDriver.SSN,Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,ISNULL(Driver.Email,'') AS DriverEmail\r\n" + "            FROM DriverDACHQuery LEFT JOIN Driver ON DriverDACHQuery.DriverID=Driver.ID LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\n" + "            WHERE DriverDACHQuery.QueryKey=@ID AND DriverDACHQuery.DriverID=@DriverID AND ISNULL(EConsentEmailSent,0)=0"), SqlConn);
                SqlCmd.Parameters.AddWithValue("ID", QueryKey);
                SqlCmd.Parameters.AddWithValue("DriverID", DriverID);
                using (SqlDataReader SqlRead = SqlCmd.ExecuteReader())
                {
                    // The SSN null check also covers a missing Driver row, as in
                    // CreateEmail_Prohibited.
                    if (SqlRead.Read() == false || Information.IsDBNull(RuntimeHelpers.GetObjectValue(SqlRead[1])))
                        return;
                    // ISNULL in the query turns a missing driver email into "", so this check
                    // stops both the null and the blank case.
                    if (Operators.ConditionalCompareObjectEqual(SqlRead["DriverEmail"], "", false))
                        return;
                    DriverName = Conversions.ToString(SqlRead["DriverName"]);
                    CustomerName = Conversions.ToString(SqlRead["CustomerName"]);
                    ContractID = Conversions.ToString(SqlRead["ContractID"]);
                    // Replaces the initial recipient with the driver's address.
                    EmailTo = Conversions.ToString(SqlRead["DriverEmail"]);
                }

                Body = Body.Replace("#DRIVERNAME#", DriverName).Replace("#DRIVERID#", Conversions.ToString(DriverID)).Replace("#CUSTOMERNAME#", CustomerName).Replace("#CONTRACTID#", ContractID);
                Subject = Subject + " - " + DriverName;

                var ES = new AutomationServer_EmailsSent()
                {
                    EmailTo = EmailTo,
                    EmailSubject = Subject,
                    EmailFrom = FromAddress,
                    EmailFromName = FromAddress,
                    EmailBody = Body,
                    KeepSubject = true
                }; ES.Create(SqlConn);

                // Record update such that emails aren't sent more than once
                SqlCmd = new SqlCommand("UPDATE DriverDACHQuery SET EConsentEmailSent=1,EConsentEmailSentDate=GETDATE() WHERE DriverDACHQuery.QueryKey=@ID AND DriverDACHQuery.DriverID=@DriverID", SqlConn);
                SqlCmd.Parameters.AddWithValue("ID", QueryKey);
                SqlCmd.Parameters.AddWithValue("DriverID", DriverID);
                SqlCmd.ExecuteNonQuery();
            }
        }


        /// <summary>
        /// Decrements the runtime callable wrapper's reference count for the interop object. Any
        /// exception, such as a non-COM argument, is swallowed through the VB project error calls.
        /// </summary>
        public void ReleaseComObject(object obj)
        {
            try
            {
                Marshal.ReleaseComObject(RuntimeHelpers.GetObjectValue(obj));
                obj = null;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                obj = null;
                ProjectData.ClearProjectError();
            }
        }
    }
}
