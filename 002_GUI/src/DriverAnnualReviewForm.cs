/*
 * Shows one MVR report for an annual driving-record review and records the reviewer's finding.
 * LoadForReportId must be called first. It fills the driver, license, medical-certificate and
 * incident fields, and keeps the report, contract and driver ids in fields. It then either shows a
 * saved review read-only or enables completion. btnComplete_Click inserts a DriverAnnualReview
 * row, has AttachReportNewDocMgr render the review through GenerateReport and store the PDF, and
 * then marks the driver's review current for a year, all using the ids kept at load time.
 */
using System;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using Logic;
using ReportingClass;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Conversion = Logic.Conversion;

namespace GUI
{
    public partial class DriverAnnualReviewForm : Form
    {
        /// <summary>
        /// Id of the MVR report being reviewed; saved as ReportID on the review row.
        /// </summary>
        private int _reportId;
        /// <summary>
        /// Contract read from the report row. Zero or less means the report has none, so the
        /// contract picked in ddlContract is used when saving instead.
        /// </summary>
        private int _contractId;
        /// <summary>
        /// Driver read from the report. It is stored as the document's ItemID, and the Driver table
        /// is updated only when it is above zero.
        /// </summary>
        private int _driverId;
        private DateTime _receivedDate;
        /// <summary>
        /// Last name kept on its own so the document name can be built from it rather than from the
        /// "Last, First Middle" display text.
        /// </summary>
        private string _LastName = "";

        /// <summary>
        /// Construction leaves the form empty. LoadForReportId must run before the form is used, or
        /// the saving methods work with zero ids.
        /// </summary>
        public DriverAnnualReviewForm()
        {
            Load += DriverAnnualReviewForm_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Fills the form over two connections. The first reads the report, its incidents and any
        /// saved review; the second fills the contract list once _contractId is known.
        /// </summary>
        public void LoadForReportId(int reportId)
        {
            _reportId = reportId;
            txtId.Text = Convert.ToString(reportId);
            ddlContract.Items.Clear();

            using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();

                // The LEFT JOINs keep the report row even when there is no class or
                // medical-certificate row, which leaves those status and expiry fields blank.
                using (SqlCommand cmdReport = new SqlCommand(@"
                SELECT contractId,driverId,receivedDate,LastName,MiddleName,FirstName,SuperVision_Class.Status AS LicStatus,SuperVision_Class.ExpirationDate AS LicExpire,SuperVision_MedicalCertificate.Status AS MCStatus,SuperVision_MedicalCertificate.ExpirationDate AS MCExpire
                FROM SuperVision_MVRReport LEFT JOIN SuperVision_Class ON SuperVision_MVRReport.ID=SuperVision_Class.reportId
                LEFT JOIN SuperVision_MedicalCertificate ON SuperVision_MVRReport.ID=SuperVision_MedicalCertificate.reportId
                WHERE SuperVision_MVRReport.id=@reportId
                ", conn))
                {
                    cmdReport.Parameters.AddWithValue("reportId", reportId);
                    SqlDataReader reader = cmdReport.ExecuteReader();
                    // Only the first row is read; any further rows produced by the joins are not
                    // shown.
                    reader.Read();

                    // The ordinal reads follow the SELECT column order: contractId, then driverId,
                    // then receivedDate.
                    _contractId = Conversion.ToInteger(reader[0]);
                    _driverId = Conversion.ToInteger(reader[1]);
                    _receivedDate = Conversion.ToDate(reader[2]);
                    _LastName = Conversion.ToString(reader["LastName"]);

                    txtDriverID.Text = Convert.ToString(_driverId);
                    // The display name is "Last, First Middle", e.g. "Doe, Jane A". The same text
                    // goes into the acknowledgement sentence and is saved as DriverName.
                    txtDriverName.Text = Conversion.ToString(reader["LastName"]) + ", " + Conversion.ToString(reader["FirstName"]) + " " + Conversion.ToString(reader["MiddleName"]);
                    txtLicenseStatus.Text = Conversion.ToString(reader["LicStatus"]);
                    txtLicenseExpire.Text = Conversion.ToString(reader["LicExpire"]);
                    txtMCStatus.Text = Conversion.ToString(reader["MCStatus"]);
                    txtMCExpire.Text = Conversion.ToString(reader["MCExpire"]);
                    lblAck.Text = "I have hereby reviewed the motor vehicle record of driver " + txtDriverName.Text + " in accordance with §391.25 and find that the driver:";

                    // The reader is closed before the next command runs on the same connection,
                    // because an open data reader blocks other commands on it.
                    reader.Close();

                    using (SqlCommand cmdView = new SqlCommand(@"
                SELECT *
                FROM SuperVision_Incident
                WHERE SuperVision_Incident.reportid=@reportId
                ", conn))
                    {
                        cmdView.Parameters.AddWithValue("reportId", reportId);
                        SqlDataReader readerView = cmdView.ExecuteReader();
                        
                        while (readerView.Read())
                        {
                            // Each incident adds one line of the form "date<tab>type -
                            // description", so three incidents give three lines.
                            txtViolations.Text += Conversion.ToString(readerView["ViolSusDate"]) + "\t" + Conversion.ToString(readerView["Type"]) + " - " + Conversion.ToString(readerView["StateDescription"]) + "\r\n";
                        }
                        
                        readerView.Close();
                    }

                    using (SqlCommand cmdViewReview = new SqlCommand(@"
                SELECT *
                FROM DriverAnnualReview
                WHERE reportid=@reportId
                ", conn))
                    {
                        cmdViewReview.Parameters.AddWithValue("reportId", reportId);
                        SqlDataReader readerViewReview = cmdViewReview.ExecuteReader();
                        
                        // A saved review exists, so the checkboxes show its answers and completion
                        // is disabled; through this form a report gets one review.
                        if (readerViewReview.Read())
                        {
                            btnComplete.Enabled = false;
                            chkMeets.Enabled = false;
                            chkDQ.Enabled = false;
                            chkNotSafe.Enabled = false;

                            chkMeets.Checked = Conversions.ToBoolean(readerViewReview["chkMeet"]);
                            chkDQ.Checked = Conversions.ToBoolean(readerViewReview["chkDQ"]);
                            chkNotSafe.Checked = Conversions.ToBoolean(readerViewReview["chkNotSafe"]);

                            txtReviewedBy.Text = Conversions.ToString(readerViewReview["ReviewByName"]);
                            txtReviewDate.Text = Conversions.ToString(readerViewReview["ReviewDate"]);
                            txtReviewedByTitle.Text = Conversions.ToString(readerViewReview["ReviewByTitle"]);
                        }
                        else
                        {
                            // No review exists yet, so the finding checkboxes and the complete
                            // button are enabled.
                            btnComplete.Enabled = true;
                            chkMeets.Enabled = true;
                            chkDQ.Enabled = true;
                            chkNotSafe.Enabled = true;
                        }
                        
                        readerViewReview.Close();
                    }
                }
            }

            using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                
                using (SqlCommand cmd = new SqlCommand("", conn))
                {
                    // A report tied to a contract shows only that contract, as "customer name -
                    // contract id", and locks the choice. A report with no contract (zero) lists
                    // the active contracts instead; the one picked there is saved with the review.
                    if (_contractId > 0)
                    {
                        cmd.CommandText = "SELECT c.Name+' - '+CONVERT(VARCHAR,sc.id) FROM ServiceContract sc LEFT JOIN Customer c ON sc.CustomerID=c.ID WHERE sc.id=@contractId";
                        cmd.Parameters.AddWithValue("contractId", _contractId);
                        ddlContract.Items.Add(cmd.ExecuteScalar());
                        ddlContract.SelectedIndex = 0;
                        ddlContract.Enabled = false;
                    }
                    else
                    {
                        ddlContract.Items.AddRange(ServiceContract.ListActiveNotDPQ().Select(contract => new ListItem(contract.Value, contract.Key)).ToArray());
                    }
                }
            }
        }

        /// <summary>
        /// Closes the form without writing anything.
        /// </summary>
        private void btnExit_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        /// <summary>
        /// Requires both reviewer name and title. After a Yes confirmation it inserts the review,
        /// stores the PDF, updates the driver, and closes the form.
        /// </summary>
        private void btnComplete_Click(object sender, EventArgs e)
        {
            // `&` evaluates both comparisons; the block runs only when neither box is empty.
            if (txtReviewedBy.Text != "" & txtReviewedByTitle.Text != "")
            {
                DialogResult result = MessageBox.Show("Are you sure you want to Complete the Annual Review?", "Complete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                long ID = 0;

                if (result == DialogResult.Yes)
                {
                    // The trailing SELECT scope_identity() returns the new review id in the same
                    // batch, which ExecuteScalar reads. ReviewDate comes from the server clock.
                    string query = "INSERT INTO DriverAnnualReview (ReportID,ContractID,DriverID,DriverName,chkMeet,chkDQ,chkNotSafe,ReviewBy,ReviewDate,ReviewByName,ReviewByTitle) VALUES (" +
                        "@ReportID,@ContractID,@DriverID,@DriverName,@chkMeet,@chkDQ,@chkNotSafe,@ReviewBy,GETDATE(),@ReviewByName,@ReviewByTitle)SELECT scope_identity();";

                    using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
                    {
                        conn.Open();
                        
                        using (SqlCommand cmdInsert = new SqlCommand(query, conn))
                        {
                            cmdInsert.Parameters.AddWithValue("ReportID", _reportId);
                            // Uses the same contract choice as the document insert in
                            // AttachReportNewDocMgr, so the review row and its PDF carry one
                            // contract.
                            cmdInsert.Parameters.AddWithValue("ContractID", _contractId > 0 ? _contractId : ddlContract.SelectedId());
                            cmdInsert.Parameters.AddWithValue("DriverID", _driverId);
                            cmdInsert.Parameters.AddWithValue("DriverName", txtDriverName.Text);
                            cmdInsert.Parameters.AddWithValue("chkMeet", chkMeets.Checked);
                            cmdInsert.Parameters.AddWithValue("chkDQ", chkDQ.Checked);
                            cmdInsert.Parameters.AddWithValue("chkNotSafe", chkNotSafe.Checked);
                            cmdInsert.Parameters.AddWithValue("ReviewBy", User.current.username);
                            cmdInsert.Parameters.AddWithValue("ReviewByName", txtReviewedBy.Text);
                            cmdInsert.Parameters.AddWithValue("ReviewByTitle", txtReviewedByTitle.Text);

                            ID = Conversions.ToLong(cmdInsert.ExecuteScalar());

                            // The PDF is stored before the driver is updated. If report generation
                            // or storage throws, the driver's expiry is not extended and the review
                            // row just inserted is deleted again, so the review can be redone.
                            try
                            {
                                AttachReportNewDocMgr(ID);
                            }
                            catch
                            {
                                // Reuses the command and its open connection. The added @ID
                                // parameter sits alongside the earlier ones, which the DELETE does
                                // not reference.
                                cmdInsert.CommandText = "DELETE FROM DriverAnnualReview WHERE ID=@ID";
                                cmdInsert.Parameters.AddWithValue("ID", ID);
                                cmdInsert.ExecuteNonQuery();
                                throw;
                            }

                            if (_driverId > 0)
                            {
                                // The UPDATE reuses the parameters already on the command, so
                                // @ReviewBy and @DriverID keep the values bound for the insert.
                                // COVExpire becomes one year after the server's current time.
                                query = "UPDATE Driver SET DocCOV=1,COVExpire=DATEADD(YEAR,1,GETDATE()),EditedDate=GETDATE(),EditedBy=@ReviewBy WHERE ID=@DriverID";
                                cmdInsert.CommandText = query;
                                cmdInsert.ExecuteNonQuery();
                            }
                        }
                    }

                    Dispose();
                }
            }
            else
            {
                Interaction.MsgBox("You must enter your Name and Title before Completing.", MsgBoxStyle.OkOnly);
                return;
            }
        }

        /// <summary>
        /// Renders the review for id mID and stores it in two databases. Metadata goes to
        /// DocumentsNew on the main connection and the bytes go to Documents on the driver
        /// document-manager connection, linked by the new DocumentsNew id.
        /// </summary>
        private void AttachReportNewDocMgr(long mID)
        {
            byte[] fileBuffer = GenerateReport(ID: mID);
            string query;
            SqlCommand cmd = new SqlCommand();
            SqlCommand cmdDoc = new SqlCommand();
            long MyId = 0;

            SqlConnection conn = new SqlConnection(Database.ConnectionString);
            SqlConnection dconn = null;
            try
            {
            conn.Open();
            // The metadata insert runs in a transaction that is committed only after the blob
            // insert succeeds. If anything throws first, disposing the connection in finally drops
            // the uncommitted row, and the exception reaches btnComplete_Click, which deletes the
            // review row.
            SqlTransaction tran = conn.BeginTransaction();

            cmd.Connection = conn;
            cmd.Transaction = tran;

            query = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) ";
            query = query + " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();";
            cmd.CommandText = query;

            cmd.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = _contractId > 0 ? _contractId : ddlContract.SelectedId();
            cmd.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3;
            cmd.Parameters.Add(new SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 153;
            cmd.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = _driverId;
            // All single and double quotes are removed from the last name (a count of -1 replaces
            // every one), then the date one year after today is appended in the "yyyy-dd-MM"
            // pattern. For example, O'Brien gives
            // "OBrien.AnnualReviewOfDrivingRecord.Exp.<date>.pdf".
            cmd.Parameters.Add(new SqlParameter("@DocName", SqlDbType.VarChar)).Value = Strings.Replace(Strings.Replace(_LastName, "'", "", 1, -1, CompareMethod.Binary), "\"", "", 1, -1, CompareMethod.Binary) + ".AnnualReviewOfDrivingRecord.Exp." + DateExtensions.Format(DateAndTime.DateAdd(DateInterval.Year, 1, DateAndTime.Now.Date), "yyyy-dd-MM") + ".pdf";
            cmd.Parameters.Add(new SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf";
            cmd.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = User.current.username;
            cmd.Parameters.Add(new SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = "";
            cmd.Parameters.Add(new SqlParameter("@DocSize", SqlDbType.BigInt)).Value = fileBuffer.Length;

            // scope_identity returns the new DocumentsNew id, which becomes the DocumentID of the
            // blob row.
            MyId = Conversions.ToLong(cmd.ExecuteScalar());

            // DOC CONNECTION
            dconn = new SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Driver")));
            dconn.Open();
            cmdDoc.Connection = dconn;
            // DocSize is written to both tables from the same buffer length, so the two rows
            // agree.
            cmdDoc.Parameters.Add(new SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = fileBuffer;
            cmdDoc.Parameters.Add(new SqlParameter("@DocSize", SqlDbType.BigInt)).Value = fileBuffer.Length;
            cmdDoc.Parameters.Add(new SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = MyId;
            cmdDoc.Parameters.Add(new SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf";

            query = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)";
            cmdDoc.CommandText = query;
            cmdDoc.ExecuteNonQuery();
            // Commit comes last, so a failed blob insert never leaves a committed metadata row
            // behind.
            tran.Commit();
            }
            finally
            {
            conn.Dispose();
            if (dconn != null) dconn.Dispose();
            cmd.Dispose();
            cmdDoc.Dispose();
            }
        }

        /// <summary>
        /// Reads the company header from the first Company row and builds a SetupClass from it.
        /// Reporting then renders the annual review for ID, which is returned as bytes.
        /// </summary>
        private byte[] GenerateReport(long ID)
        {
            SetupClass _rptSetup;
            using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();

                SqlCommand comm = new SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", conn);
                SqlDataReader data = comm.ExecuteReader();

                // Only the first company row is used for the header.
                data.Read();

                // The third line of the address is "city, state zip", the zip with
                // trailing dashes and spaces trimmed. For example, "98101-" becomes "98101".
                _rptSetup = new SetupClass(Database.ConnectionString, Conversions.ToString(data["name"]), Conversions.ToString(data["address1"]), Conversions.ToString(data["city"]) + ", " + Conversions.ToString(data["state"]) + " " + Conversions.ToString(data["zip"]).TrimEnd(new[] { '-', ' ' }), Conversions.ToString(data["phone"]));
            }

            object report = Reporting.AnnualReviewReportPrint(_rptSetup, 2, ID, true);
            byte[] newBuff = Reporting.StreamToByteArray((CrystalDecisions.CrystalReports.Engine.ReportClass)report);
            // Dispose is called late-bound because report is typed as object. It runs after the
            // bytes have been taken, so the report object is no longer needed.
            NewLateBinding.LateCall(report, null, "Dispose", new object[] { }, null, null, null, true);
            return newBuff;
        }

        /// <summary>
        /// This is the handler attached in the constructor. It does nothing, so all loading happens
        /// in LoadForReportId.
        /// </summary>
        private void DriverAnnualReviewForm_Load(object sender, EventArgs e)
        {
        }
    }
}
