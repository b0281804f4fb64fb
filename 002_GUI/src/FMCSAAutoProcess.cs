/*
 * Runs FMCSA data passes for service contracts, either from a one-minute timer that starts a pass
 * about every 61 minutes while Auto Process is ticked or from the Do Process button, and shows the
 * newest 200 log rows in a grid. Per contract, DoProcess runs four external PowerShell scripts in
 * turn, then ProcessFMCSAXML reads the downloaded XML files and hands safety scores, inspections
 * and crashes to SaveSSData, SaveInspData and SaveCrashData. Those skip records already stored,
 * insert new ones and may build a notification e-mail from company templates and staff addresses.
 * LogData writes a log row per step, which LoadGrid reads back.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class FMCSAAutoProcess : Form
    {
        /// <summary>
        /// Owns the components created with it, such as the auto timer, so that Dispose(true)
        /// releases them together with the form.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Backing fields for the controls. Assign them only through the matching properties below:
        /// those setters attach the Tick, Click and CheckedChanged handlers, so writing a field
        /// directly leaves the control without its handler.
        /// </summary>
        private Timer _tmrAuto;
        private Button _btnDoProcess;
        private DataGridView _dgLog;
        private Button _btnRefresh;
        private Button _btnExit;
        private CheckBox _chkAuto;
        private Button _Button1;
        private Button _Button2;
        private string PSLocation = "";
        /// <summary>
        /// Read once from the application settings when the form is constructed. ProcessFMCSAXML
        /// scans this folder for XML files named after the DOT number, so a settings change reaches
        /// only a newly created form.
        /// </summary>
        private string DownloadsLocation = My.MySettingsProperty.Settings.DownloadsFolder;
        /// <summary>
        /// These three date fields are shared by the whole form. ProcessFMCSAXML overwrites all of
        /// them with the contract's start date before it reads any file, and records dated before
        /// them are skipped, so the initializer values are never the ones compared.
        /// </summary>
        private DateTime SSStartDate = Conversions.ToDate("1/1/2022");
        private DateTime InspStartDate = Conversions.ToDate("1/1/2022");
        private DateTime CrashStartDate = Conversions.ToDate("1/1/2022");
        /// <summary>
        /// Counts timer ticks since the last automatic pass. tmrAuto_Tick adds one per minute and
        /// resets it to 0 when a pass starts.
        /// </summary>
        private short TimerCount = 0;

        /// <summary>
        /// Load is hooked before InitializeComponent runs, but it fires only when the form is first
        /// shown, so the timer starts and the grid fills at that point, not at construction.
        /// </summary>
        public FMCSAAutoProcess()
        {
            this.Load += this.FMCSAAutoProcess_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Disposing the container also disposes the timer it owns, so ticks stop once the form is
        /// disposed; base.Dispose still runs in finally if that step throws.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Creates every control and assigns it through its property, not its backing field; that
        /// assignment is what hooks tmrAuto_Tick and the Click and CheckedChanged handlers. The
        /// auto checkbox starts checked, so automatic passes are on by default, and both test
        /// buttons start hidden.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(FMCSAAutoProcess));
            this.tmrAuto = new Timer(this.components);
            this.btnDoProcess = new Button();
            this.dgLog = new DataGridView();
            this.btnRefresh = new Button();
            this.btnExit = new Button();
            this.chkAuto = new CheckBox();
            this.Button1 = new Button();
            this.Button2 = new Button();
            ((System.ComponentModel.ISupportInitialize)this.dgLog).BeginInit();
            this.SuspendLayout();
            //
            //btnDoProcess
            //
            this.btnDoProcess.Location = new System.Drawing.Point(108, 12);
            this.btnDoProcess.Name = "btnDoProcess";
            this.btnDoProcess.Size = new System.Drawing.Size(97, 28);
            this.btnDoProcess.TabIndex = 0;
            this.btnDoProcess.Text = "Do Process";
            this.btnDoProcess.UseVisualStyleBackColor = true;
            //
            //dgLog
            //
            this.dgLog.Anchor = ((AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Bottom)
                        | AnchorStyles.Left)
                        | AnchorStyles.Right));
            this.dgLog.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgLog.Location = new System.Drawing.Point(5, 78);
            this.dgLog.Name = "dgLog";
            this.dgLog.Size = new System.Drawing.Size(524, 283);
            this.dgLog.TabIndex = 1;
            //
            //btnRefresh
            //
            this.btnRefresh.Location = new System.Drawing.Point(5, 12);
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.Size = new System.Drawing.Size(97, 28);
            this.btnRefresh.TabIndex = 2;
            this.btnRefresh.Text = "Refresh Grid";
            this.btnRefresh.UseVisualStyleBackColor = true;
            //
            //btnExit
            //
            this.btnExit.Location = new System.Drawing.Point(211, 12);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(97, 28);
            this.btnExit.TabIndex = 3;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            //
            //chkAuto
            //
            this.chkAuto.AutoSize = true;
            this.chkAuto.Checked = true;
            this.chkAuto.CheckState = CheckState.Checked;
            this.chkAuto.Location = new System.Drawing.Point(13, 55);
            this.chkAuto.Name = "chkAuto";
            this.chkAuto.Size = new System.Drawing.Size(89, 17);
            this.chkAuto.TabIndex = 4;
            this.chkAuto.Text = "Auto Process";
            this.chkAuto.UseVisualStyleBackColor = true;
            //
            //Button1
            //
            this.Button1.Location = new System.Drawing.Point(432, 12);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(97, 28);
            this.Button1.TabIndex = 5;
            this.Button1.Text = "VALLAREN Test";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Visible = false;
            //
            //Button2
            //
            this.Button2.Location = new System.Drawing.Point(432, 44);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(97, 28);
            this.Button2.TabIndex = 6;
            this.Button2.Text = "VALLAREN Test";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Visible = false;
            //
            //FMCSAAutoProcess
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(541, 373);
            this.Controls.Add(this.Button2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.chkAuto);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnRefresh);
            this.Controls.Add(this.dgLog);
            this.Controls.Add(this.btnDoProcess);
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.Name = "FMCSAAutoProcess";
            this.Text = "FMCSA Auto Process";
            ((System.ComponentModel.ISupportInitialize)this.dgLog).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// The getter returns the backing field. The setter unhooks tmrAuto_Tick from the old timer
        /// before hooking it to the new one, so replacing the timer, or assigning the same one
        /// again, leaves exactly one subscription.
        /// </summary>
        internal virtual Timer tmrAuto
        {
            get
            {
                return _tmrAuto;
            }

            // Synchronized locks on the form instance for the whole swap, so two threads setting
            // the property cannot interleave the unhook and hook steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Tick = this.tmrAuto_Tick;
                Timer current = this._tmrAuto;
                if (current != null)
                {
                    current.Tick -= value_Tick;
                }

                this._tmrAuto = value;
                current = this._tmrAuto;
                if (current != null)
                {
                    current.Tick += value_Tick;
                }
            }
        }

        /// <summary>
        /// Same swap pattern as tmrAuto: btnDoProcess_Click follows whichever Button is assigned,
        /// and assigning null just unhooks it from the old one.
        /// </summary>
        internal virtual Button btnDoProcess
        {
            get
            {
                return _btnDoProcess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.btnDoProcess_Click;
                Button current = this._btnDoProcess;
                if (current != null)
                {
                    current.Click -= value_Click;
                }

                this._btnDoProcess = value;
                current = this._btnDoProcess;
                if (current != null)
                {
                    current.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// No handler is attached here; the grid is filled only by LoadGrid.
        /// </summary>
        internal virtual DataGridView dgLog
        {
            get
            {
                return _dgLog;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._dgLog = value;
            }
        }

        /// <summary>
        /// Keeps btnRefresh_Click attached to whichever Button is assigned, unhooking it from the
        /// previous one first.
        /// </summary>
        internal virtual Button btnRefresh
        {
            get
            {
                return _btnRefresh;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.btnRefresh_Click;
                Button current = this._btnRefresh;
                if (current != null)
                {
                    current.Click -= value_Click;
                }

                this._btnRefresh = value;
                current = this._btnRefresh;
                if (current != null)
                {
                    current.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Keeps btnExit_Click attached to the current exit button; that handler disposes the form.
        /// </summary>
        internal virtual Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.btnExit_Click;
                Button current = this._btnExit;
                if (current != null)
                {
                    current.Click -= value_Click;
                }

                this._btnExit = value;
                current = this._btnExit;
                if (current != null)
                {
                    current.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Moves chkAuto_CheckedChanged to the new checkbox. That handler is empty; the timer reads
        /// Checked directly on each tick, so toggling the box acts from the next tick.
        /// </summary>
        internal virtual CheckBox chkAuto
        {
            get
            {
                return _chkAuto;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_CheckedChanged = this.chkAuto_CheckedChanged;
                CheckBox current = this._chkAuto;
                if (current != null)
                {
                    current.CheckedChanged -= value_CheckedChanged;
                }

                this._chkAuto = value;
                current = this._chkAuto;
                if (current != null)
                {
                    current.CheckedChanged += value_CheckedChanged;
                }
            }
        }

        /// <summary>
        /// Moves Button1_Click between buttons like the other setters; the button it serves is
        /// hidden.
        /// </summary>
        internal virtual Button Button1
        {
            get
            {
                return _Button1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.Button1_Click;
                Button current = this._Button1;
                if (current != null)
                {
                    current.Click -= value_Click;
                }

                this._Button1 = value;
                current = this._Button1;
                if (current != null)
                {
                    current.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Same pattern for Button2_Click and the second hidden test button.
        /// </summary>
        internal virtual Button Button2
        {
            get
            {
                return _Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.Button2_Click;
                Button current = this._Button2;
                if (current != null)
                {
                    current.Click -= value_Click;
                }

                this._Button2 = value;
                current = this._Button2;
                if (current != null)
                {
                    current.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Starts the one-minute timer and fills the grid when the form first loads. No pass runs
        /// here, so the first automatic pass comes only after the tick count passes 60.
        /// </summary>
        private void FMCSAAutoProcess_Load(object sender, EventArgs e)
        {
            // 60000 ms is one minute; tmrAuto_Tick counts these ticks to space out passes rather
            // than using one long interval.
            this.tmrAuto.Interval = 60000;
            this.tmrAuto.Enabled = true;
            this.LoadGrid();
        }

        /// <summary>
        /// Example: with the box ticked, ticks 1 through 60 only raise TimerCount; tick 61 makes it
        /// 61, which exceeds 60, so the count resets and a pass runs, about 61 minutes after the
        /// last one plus however long that pass took.
        /// </summary>
        private void tmrAuto_Tick(object sender, EventArgs e)
        {
            // Disabling first stops further ticks from piling up while DoProcess blocks the UI
            // thread for a whole pass; re-enabling at the end starts a fresh minute.
            this.tmrAuto.Enabled = false;
            this.TimerCount += 1;
            // The non-short-circuit & evaluates both sides. The count keeps rising while the box
            // is unchecked, so after more than 60 unchecked minutes, ticking the box makes the
            // very next tick run a pass.
            if (this.TimerCount > 60 & this.chkAuto.Checked)
            {
                this.TimerCount = 0;
                this.DoProcess();
                // Reloading after the pass shows the Begin, step and End rows it has just written.
                this.LoadGrid();
            }

            this.tmrAuto.Enabled = true;
        }

        /// <summary>
        /// Runs one full pass over every contract that has auto-processing on and is Active. For
        /// each contract the steps run in a fixed order: close the browser, submit the request,
        /// close the browser again, download the XML, then parse it. The parse step runs only when
        /// the download script wrote nothing to standard error. Any exception ends the whole pass
        /// with a "Process Error" log row holding its message, and the contracts after it are not
        /// reached until the next run. The finally block still writes the "End Process" log row.
        /// </summary>
        private void DoProcess()
        {
            // The reader stays open on this connection for the whole loop, so the steps below log
            // and save through LogData and the savers, which open connections of their own.
            var mCommand = new SqlCommand();
            SqlDataReader mRead;
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            string mResult;
            string mProcessSuccess;
            try
            {
                LogData("", "", "Begin Process", "", 0L);
                Cursor.Current = Cursors.WaitCursor;
                Connection.Open();
                mCommand.Connection = Connection;
                // Only contracts with FMCSAAutoEnabled set to 1 and Status 'Active' are read,
                // ordered by customer name then contract ID, which fixes the processing order.
                // ISNULL turns a missing user name or password into '' rather than NULL, which the
                // empty-string test below relies on.
                mCommand.CommandText = "SELECT Customer.Name, ServiceContract.ID,Customer.DOTNumber,ServiceContract.FMCSAStartDate,ISNULL(ServiceContract.TCSFMCSAUserName,'') AS UserName,ISNULL(ServiceContract.TCSFMCSAPassword,'') AS Password FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ISNULL(ServiceContract.FMCSAAutoEnabled,0)=1 AND ServiceContract.Status='Active' ORDER BY Customer.Name,ServiceContract.ID";
                mRead = mCommand.ExecuteReader();
                while (mRead.Read())
                {
                    // A contract is skipped, with no log row, unless its DOT number, user name and
                    // password are all non-empty; the & operator evaluates all three comparisons.
                    if (Operators.ConditionalCompareObjectNotEqual(mRead["DOTNumber"], "", false) & Operators.ConditionalCompareObjectNotEqual(mRead["UserName"], "", false) & Operators.ConditionalCompareObjectNotEqual(mRead["Password"], "", false))
                    {
                        // --KILL INTERNET EXPLORER
                        KillIE(Conversions.ToString(mRead["DOTNumber"]));
                        mResult = "";
                        // The step's start time. DateDiff in seconds against Now gives the
                        // ExecutionTime written to the log, for example 95 for a step that ran
                        // from 10:00:00 to 10:01:35.
                        var mTime = DateAndTime.Now;
                        mResult = SubmitRequestFMCSAXML(Conversions.ToString(mRead["DOTNumber"]), Conversions.ToString(mRead["UserName"]), Conversions.ToString(mRead["Password"]));
                        // The submit script's standard error text is logged as the result but
                        // decides nothing: the download step runs whatever this returned.
                        LogData(Conversions.ToString(mRead["ID"]), Conversions.ToString(mRead["DOTNumber"]), "Submit Request XML Data", mResult, DateAndTime.DateDiff(DateInterval.Second, mTime, DateAndTime.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                        // --KILL INTERNET EXPLORER
                        KillIE2(Conversions.ToString(mRead["DOTNumber"]));
                        mResult = "";
                        mTime = DateAndTime.Now;
                        // mResult now holds the download script's standard error text; it is
                        // logged, and it alone decides whether parsing runs.
                        mResult = GetFMCSAXML(Conversions.ToString(mRead["DOTNumber"]), Conversions.ToString(mRead["UserName"]), Conversions.ToString(mRead["Password"]));
                        LogData(Conversions.ToString(mRead["ID"]), Conversions.ToString(mRead["DOTNumber"]), "Get XML Data", mResult, DateAndTime.DateDiff(DateInterval.Second, mTime, DateAndTime.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                        // Empty standard error means parse. Any text at all, even a warning, skips
                        // ProcessFMCSAXML for this contract on this pass.
                        if (Operators.CompareString(mResult, "", false) == 0)
                        {
                            mTime = DateAndTime.Now;
                            mProcessSuccess = "";
                            // ProcessFMCSAXML returns Success or throws, so this log row either
                            // says Success or never appears, and the exception instead lands in
                            // the catch below and ends the pass with a Process Error row.
                            mProcessSuccess = ProcessFMCSAXML(Conversions.ToString(mRead["DOTNumber"]), Conversions.ToLong(mRead["ID"]), Conversions.ToDate(mRead["FMCSAStartDate"]));
                            LogData(Conversions.ToString(mRead["ID"]), Conversions.ToString(mRead["DOTNumber"]), "Process XML Data", mProcessSuccess, DateAndTime.DateDiff(DateInterval.Second, mTime, DateAndTime.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                        }
                    }
                }

                mRead.Close();
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                LogData("", "", "Process Error", ex.Message, 0L);
            }
            finally
            {
                Connection.Close();
                // End Process is logged from finally, after an error as well, so a Process Error
                // row, when there is one, sits just before it.
                LogData("", "", "End Process", "", 0L);
            }
        }

        /// <summary>
        /// Wraps one value in double quotes for a command line so it reaches the script as a single
        /// argument under the usual Windows splitting rules: a quote gets a backslash in front,
        /// backslashes before a quote are doubled, and trailing backslashes are doubled so they
        /// cannot escape the closing quote. Null becomes an empty quoted argument.
        /// </summary>
        private static string QuoteArgument(string value)
        {
            // Example: in a\"b one backslash precedes the quote; group 1 captures it and the
            // replacement writes it twice followed by an escaped quote, giving a\\\"b. A bare
            // quote, with an empty group, becomes \".
            string escaped = System.Text.RegularExpressions.Regex.Replace(value ?? "", @"(\\*)""", @"$1$1\""");
            // Example: a value ending in dir\ becomes dir\\, so after the closing quote is
            // appended the text ends in \\" and the parser reads one literal backslash and then
            // the end of the argument.
            escaped = System.Text.RegularExpressions.Regex.Replace(escaped, @"(\\+)$", "$1$1");
            return "\"" + escaped + "\"";
        }

        /// <summary>
        /// Runs the first PowerShell script with the DOT number as its only argument, waits up to
        /// five minutes, and discards its standard error text. Nothing the script writes there
        /// affects the later steps; only an exception, such as a failed start, reaches DoProcess.
        /// </summary>
        private void KillIE(string dotno)
        {
            var process = new Process();
            string PowerShell;
            PowerShell = @"C:\fmcsa\KillIE.ps1";
            process.StartInfo.FileName = @"PowerShell.exe";
            // Starts the "powershell.exe".
            process.StartInfo.Arguments = "-ExecutionPolicy RemoteSigned -File " + PowerShell + " " + QuoteArgument(dotno);
            // Passes the command to "powershell.exe".

            process.StartInfo.UseShellExecute = false;
            // Don't try to launch a new shell.
            process.StartInfo.CreateNoWindow = true;
            // Hides the window when the command window is invoked.

            process.StartInfo.RedirectStandardError = true;
            // Redirects the standard error to the attached object. 3/24/2014

            process.Start();
            // Starts the command process.
            var errorOutput = process.StandardError.ReadToEndAsync();

            // 300000 ms is five minutes; a script still running then is killed rather than waited
            // on further.
            if (!process.WaitForExit(300000))
                process.Kill();

            // Standard error is read while the process runs, so a full pipe never stops it; the text is
            // taken once the process has exited or been killed.
            string mErrorText = errorOutput.Result;
        }

        /// <summary>
        /// Same pattern as KillIE with the second script; DoProcess calls it between the submit and
        /// download steps, and its error text is likewise not returned.
        /// </summary>
        private void KillIE2(string dotno)
        {
            var process = new Process();
            string PowerShell;
            PowerShell = @"C:\fmcsa\KillIE2.ps1";
            process.StartInfo.FileName = @"PowerShell.exe";
            // Starts the "powershell.exe".
            process.StartInfo.Arguments = "-ExecutionPolicy RemoteSigned -File " + PowerShell + " " + QuoteArgument(dotno);
            // Passes the command to "powershell.exe".

            process.StartInfo.UseShellExecute = false;
            // Don't try to launch a new shell.
            process.StartInfo.CreateNoWindow = true;
            // Hides the window when the command window is invoked.

            process.StartInfo.RedirectStandardError = true;
            // Redirects the standard error to the attached object. 3/24/2014

            process.Start();
            // Starts the command process.
            var errorOutput = process.StandardError.ReadToEndAsync();

            if (!process.WaitForExit(300000))
                process.Kill();

            string mErrorText = errorOutput.Result;
        }

        /// <summary>
        /// Runs the submit script with DOT number, user name and password as three separately
        /// quoted arguments, in that order, and returns whatever the script wrote to standard
        /// error, or an empty string when it wrote nothing. DoProcess logs this text but does not
        /// act on it.
        /// </summary>
        private string SubmitRequestFMCSAXML(string dotno, string UserName, string PW)
        {
            var process = new Process();
            string PowerShell;
            PowerShell = @"C:\fmcsa\SubmitRequestForXML.ps1";
            process.StartInfo.FileName = @"PowerShell.exe";
            // Starts the "powershell.exe".
            process.StartInfo.Arguments = "-ExecutionPolicy RemoteSigned -File " + PowerShell + " " + QuoteArgument(dotno) + " " + QuoteArgument(UserName) + " " + QuoteArgument(PW);
            // Passes the command to "powershell.exe".

            process.StartInfo.UseShellExecute = false;
            // Don't try to launch a new shell.
            process.StartInfo.CreateNoWindow = true;
            // Hides the window when the command window is invoked.
            process.StartInfo.RedirectStandardError = true;
            // Redirects the standard error to the attached object. 3/24/2014

            process.Start();
            // Starts the command process.
            var errorOutput = process.StandardError.ReadToEndAsync();

            // After five minutes the script is killed; the error text it wrote before that is
            // still read and returned.
            if (!process.WaitForExit(300000))
                process.Kill();

            string errortext = errorOutput.Result;
            return errortext;
        }

        /// <summary>
        /// Same argument order and five-minute limit as SubmitRequestFMCSAXML, but for the download
        /// script, and CreateNoWindow stays false, so a console window can appear while it runs.
        /// The returned standard error text is the only success signal DoProcess uses: empty text
        /// lets ProcessFMCSAXML read the downloads folder.
        /// </summary>
        private string GetFMCSAXML(string dotno, string UserName, string PW)
        {
            var process = new Process();
            string PowerShell;
            PowerShell = @"C:\fmcsa\GetXML.ps1";
            process.StartInfo.FileName = @"PowerShell.exe";
            // Starts the "powershell.exe".
            process.StartInfo.Arguments = "-ExecutionPolicy RemoteSigned -File " + PowerShell + " " + QuoteArgument(dotno) + " " + QuoteArgument(UserName) + " " + QuoteArgument(PW);
            // Passes the command to "powershell.exe".

            process.StartInfo.UseShellExecute = false;
            // Don't try to launch a new shell.
            process.StartInfo.CreateNoWindow = false;

            process.StartInfo.RedirectStandardError = true;
            // Redirects the standard error to the attached object. 3/24/2014

            process.Start();
            // Starts the command process.
            var errorOutput = process.StandardError.ReadToEndAsync();

            if (!process.WaitForExit(300000))
                process.Kill();

            string mErrorText = errorOutput.Result;
            return mErrorText;
        }

        /// <summary>
        /// Parses a run date in one of two shapes and falls back to today's date at midnight when
        /// neither split yields three parts. Shape one is day-month-year separated by '-', with the
        /// month as upper-case three-letter text. Shape two is space-separated text whose third
        /// token is a date that Conversions.ToDate can read under the current culture.
        /// </summary>
        private DateTime GetDate(string mDate)
        {
            // The default result, today at midnight, is what comes back when the input has fewer
            // than three parts under both splits, for example an empty string, which splits into
            // one part each time.
            DateTime GetDateRet = DateAndTime.Now.Date;
            short mDay;
            short mMonth = default;
            short mYear;
            // Three or more '-' parts select shape one; any parts past the third are ignored.
            string[] tes = mDate.Split('-');
            if (!(tes.Count() < 3))
            {
                mDay = Conversions.ToShort(tes[0]);
                mYear = Conversions.ToShort(tes[2]);
                // The year part is added to 2000 when it is 0 or more, so a year part of 23
                // becomes 2023 and 05 becomes 2005.
                if (mYear >= 0)
                {
                    mYear = Conversions.ToShort(2000 + mYear);
                }
                else
                {
                    mYear = Conversions.ToShort(1900 + mYear);
                }

                // Month text matches only as exact upper-case text, since the comparison is
                // binary. Any other text, such as Mar, leaves mMonth at 0, which the DateTime
                // constructor below rejects with an exception.
                if (Operators.CompareString(tes[1], "JAN", false) == 0)
                    mMonth = 1;
                if (Operators.CompareString(tes[1], "FEB", false) == 0)
                    mMonth = 2;
                if (Operators.CompareString(tes[1], "MAR", false) == 0)
                    mMonth = 3;
                if (Operators.CompareString(tes[1], "APR", false) == 0)
                    mMonth = 4;
                if (Operators.CompareString(tes[1], "MAY", false) == 0)
                    mMonth = 5;
                if (Operators.CompareString(tes[1], "JUN", false) == 0)
                    mMonth = 6;
                if (Operators.CompareString(tes[1], "JUL", false) == 0)
                    mMonth = 7;
                if (Operators.CompareString(tes[1], "AUG", false) == 0)
                    mMonth = 8;
                if (Operators.CompareString(tes[1], "SEP", false) == 0)
                    mMonth = 9;
                if (Operators.CompareString(tes[1], "OCT", false) == 0)
                    mMonth = 10;
                if (Operators.CompareString(tes[1], "NOV", false) == 0)
                    mMonth = 11;
                if (Operators.CompareString(tes[1], "DEC", false) == 0)
                    mMonth = 12;
                // A day that does not exist in the month, such as 31 with APR, also throws here;
                // neither GetDate nor ProcessFMCSAXML catches it, so it reaches the caller's
                // handler.
                GetDateRet = new DateTime(mYear, mMonth, mDay);
            }
            else
            {
                // Shape two: when the text has at least three space-separated tokens, the third is
                // converted with Conversions.ToDate; tokens after it are ignored, and a third
                // token that is not a date throws.
                tes = mDate.Split(' ');
                if (!(tes.Count() < 3))
                    GetDateRet = Conversions.ToDate(tes[2]);
            }

            return GetDateRet;
        }

        /// <summary>
        /// Reads every downloaded XML file for one DOT number and stores, for the given contract,
        /// the safety scores, inspections and crashes dated on or after mStartDate. It catches
        /// nothing: a missing element makes SelectSingleNode return null and the InnerText access
        /// throw, as does an unreadable date. When it finishes it always returns Success, even if
        /// no file matched, because the savers report nothing back.
        /// </summary>
        private string ProcessFMCSAXML(string dotno, long ContractID, DateTime mStartDate)
        {
            var readnode = new XmlDocument();
            // With no resolver, Load does not fetch external resources such as a referenced DTD,
            // so loading depends only on the file itself.
            readnode.XmlResolver = null;
            XmlNodeList childlist;
            XmlNodeList nodelist;
            string OOSDriver;
            string OOSVehicle;
            string HMOOS;
            // Safety Score Grouping

            string UnsafeDriving;
            string DriverFitness;
            string FatigueDriving;
            string DrugAlcohol;
            string Cargo;
            string VehMaint;
            string CrashIndicator;
            string Insurance;
            DateTime SSdate;
            // The unit arrays are filled in slots 0 to 5 for each inspection and overwritten for
            // the next one. SaveInspData stores slots 0 to 3 and looks up vehicle IDs for slots 0
            // to 2.
            string[] InspUnitNumber = new string[7];
            string[] InspUnitType = new string[7];
            string[] InspUnitLicense = new string[7];
            string[] InspUnitVIN = new string[7];
            string[] InspCompany = new string[7];
            // The violation arrays start with 21 entries and grow when an inspection has more.
            string[] InspViolUnit = new string[21];
            string[] InspViolCat = new string[21];
            string[] InspViolOOS = new string[21];
            string[] InspViolCrash = new string[21];
            short InspViolCount = 0;
            string InspID;
            DateTime Inspdate;
            string InspLevel;
            string InspTime;
            string InspState;
            string InspReportNum;
            string InspCounty;
            string InspLocation;
            string InspHM;
            string InspViolationCount;
            string InspOOSCount;
            string InspDriverFName;
            string InspDriverMName;
            string InspDriverLName;
            string InspDriverLicense;
            string InspDriverState;
            string InspDriverDOB;
            string CrashID;
            DateTime CrashReportDate;
            string CrashTime;
            string CrashState;
            string CrashCity;
            string CrashCounty;
            string CrashLocation;
            string CrashReportNo;
            string CrashInjured;
            string CrashFatal;
            string CrashTowaway;
            // Slots 0 to 3 take the four sequence-of-events fields; SaveCrashData joins only slots
            // 0 to 2 into the accident description.
            var CrashSOE = new string[5];
            string CrashHM;
            string CrashDriverFName;
            string CrashDriverMName;
            string CrashDriverLName;
            string CrashDriverLicense;
            string CrashDriverState;
            string CrashDriverDOB;
            string CrashVehicleLicense;
            string CrashVehicleState;

            // Resetting the shared start dates here means each contract is filtered by its own
            // start date, never by the one left from the contract processed before it.
            SSStartDate = mStartDate;
            InspStartDate = mStartDate;
            CrashStartDate = mStartDate;

            // Check if the ISS score file was created
            string ISSScore = "";
            // ISSScore stays empty when no score text file exists for this DOT number; it is saved
            // as the eighth score either way.
            if (System.IO.File.Exists(@"C:\fmcsa\iss\" + dotno + ".txt"))
            {
                var TEXT = My.MyProject.Computer.FileSystem.ReadAllText(@"C:\fmcsa\iss\" + dotno + ".txt");
                long mStartPoint = 0L;
                mStartPoint = Conversions.ToInteger(Strings.InStr(TEXT, "ISS Inspection Score:", CompareMethod.Binary));
                // InStr and Mid count from 1. The three characters are taken starting 59
                // characters after the first character of the label, so a label at position 100
                // gives Mid(TEXT, 159, 3). If the label is missing, InStr returns 0 and the
                // characters at positions 59 to 61 of the file are taken.
                ISSScore = Strings.Mid(TEXT, (int)(mStartPoint + 59L), 3);
            }

            // The pattern matches every XML file whose name starts with the DOT number; a file whose
            // name goes on with a digit belongs to a longer DOT number (1234 for 123) and is skipped.
            string[] mFiles = System.IO.Directory.GetFiles(DownloadsLocation, dotno + "*.xml").Where(f => !char.IsDigit(System.IO.Path.GetFileName(f)[dotno.Length])).ToArray();
            // Files are handled in the order GetFiles returns them. Because each saver skips
            // records it already has, a record repeated across several files for the same DOT
            // number is stored once, with the values from the first file that held it.
            foreach (string tFile in mFiles)
            {
                // Loading replaces the previous file's content in the same XmlDocument; a
                // malformed file throws, which ends the caller's pass.
                readnode.Load(tFile);
                // Safety Score Table
                childlist = readnode.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/G_RPT_REG_CP_INSP_VIOL_SUM");
                // Only the first summary node is read. With no summary node, the three
                // out-of-service values are saved as empty strings for every run date in this
                // file.
                if (childlist.Count > 0)
                {
                    OOSDriver = childlist[0].SelectSingleNode("CS_DRIVER_OOS_PRC_TOTAL").InnerText;
                    OOSVehicle = childlist[0].SelectSingleNode("CS_VEHICLE_OOS_PRC_TOTAL").InnerText;
                    HMOOS = childlist[0].SelectSingleNode("CS_HM_OOS_PRC_TOTAL").InnerText;
                }
                else
                {
                    OOSDriver = "";
                    OOSVehicle = "";
                    HMOOS = "";
                }

                // Each run date at or after the start date gives one SaveSSData call, and
                // SaveSSData inserts only when the contract has no score row on that day, so
                // processing the same file again adds nothing.
                childlist = readnode.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/LIST_G_RPT_REG_CP_BASICS/G_RPT_REG_CP_BASICS/LIST_G_BASICS_RUNDATE/G_BASICS_RUNDATE");
                foreach (XmlNode childnode in childlist)
                {
                    // GetDate decides the date format here; a run date with unknown month text
                    // throws, since GetDate does not catch.
                    SSdate = GetDate(childnode.SelectSingleNode("BASICS_RUNDATE").InnerText);
                    // Compare below 0 means earlier than the start date; equal dates pass, so a
                    // run date on the start date itself is saved.
                    if (!(System.DateTime.Compare(SSdate, SSStartDate) < 0))
                    {
                        // All eight percentiles are cleared for each run date, so a code missing
                        // from this date's list is saved as empty rather than as the previous
                        // date's value.
                        UnsafeDriving = "";
                        CrashIndicator = "";
                        FatigueDriving = "";
                        VehMaint = "";
                        DrugAlcohol = "";
                        Cargo = "";
                        DriverFitness = "";
                        Insurance = "";
                        nodelist = childnode.SelectSingleNode("LIST_G_BASICS_CODE").ChildNodes;
                        foreach (XmlNode node in nodelist)
                        {
                            // Every node is tested against every code name; if a code appears
                            // twice in the list, the later node's percentile wins.
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "UNSAFE_DRIVING", false) == 0)
                                UnsafeDriving = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "FATIGUED_DRIVING", false) == 0)
                                FatigueDriving = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "DRIVER_FITNESS", false) == 0)
                                DriverFitness = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "DRUG_ALCOHOL", false) == 0)
                                DrugAlcohol = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "VEHICLE_MAINT", false) == 0)
                                VehMaint = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "CARGO_RELATED", false) == 0)
                                Cargo = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "CRASH_INDICATOR", false) == 0)
                                CrashIndicator = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                            if (Operators.CompareString(node.SelectSingleNode("BASICS_CODE").InnerText, "INSURANCE", false) == 0)
                                Insurance = node.SelectSingleNode("BASICS_PERCENTILE").InnerText;
                        }

                        // Score slots: 1 unsafe driving, 2 fatigued driving, 3 driver fitness, 4
                        // drug and alcohol, 5 vehicle maintenance, 6 cargo, 7 crash indicator, 8
                        // ISS score, 9 vehicle OOS, 10 driver OOS, 11 hazmat OOS, 12 insurance.
                        // SendEmailSS labels values by these slot numbers, so reordering the
                        // arguments here changes what the e-mail calls each value.
                        SaveSSData(Conversions.ToString(ContractID), SSdate, UnsafeDriving, FatigueDriving, DriverFitness, DrugAlcohol, VehMaint, Cargo, CrashIndicator, ISSScore, OOSVehicle, OOSDriver, HMOOS, Insurance);
                    }
                }

                // End For Loop for Safety Score
                // Inspections
                childlist = readnode.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/G_RPT_REG_CP_INSP/G_RPT_REG_CP_INSP_ID");
                foreach (XmlNode childnode in childlist)
                {
                    // INSP_DATE goes through Conversions.ToDate, so its format is read under the
                    // current culture; text it cannot read throws and ends the caller's pass.
                    Inspdate = Conversions.ToDate(childnode.SelectSingleNode("INSP_DATE").InnerText);
                    if (!(System.DateTime.Compare(Inspdate, InspStartDate) < 0))
                    {
                        // INSPECTION_ID becomes the FMCSAID key that SaveInspData uses to skip
                        // inspections already stored for this contract.
                        InspID = childnode.SelectSingleNode("INSPECTION_ID").InnerText;
                        InspLevel = childnode.SelectSingleNode("INSP_LEVEL_CODE").InnerText;
                        InspTime = childnode.SelectSingleNode("INSP_TIME").InnerText;
                        InspState = childnode.SelectSingleNode("REPORT_STATE").InnerText;
                        InspReportNum = childnode.SelectSingleNode("REPORT_NUMBER1").InnerText;
                        InspCounty = childnode.SelectSingleNode("COUNTY_NAME1").InnerText;
                        InspLocation = childnode.SelectSingleNode("LOCATION1").InnerText;
                        InspHM = childnode.SelectSingleNode("HM").InnerText;
                        InspViolationCount = childnode.SelectSingleNode("TOTAL_VIOL").InnerText;
                        InspOOSCount = childnode.SelectSingleNode("TOTAL_OOS").InnerText;
                        InspDriverFName = childnode.SelectSingleNode("DRIVER_FIRST_NAME1").InnerText;
                        InspDriverMName = childnode.SelectSingleNode("DRIVER_MI1").InnerText;
                        InspDriverLName = childnode.SelectSingleNode("DRIVER_LAST_NAME").InnerText;
                        InspDriverLicense = childnode.SelectSingleNode("DRIVER_LICENSE").InnerText;
                        InspDriverState = childnode.SelectSingleNode("DRIVER_LICENSE_STATE").InnerText;
                        InspDriverDOB = childnode.SelectSingleNode("DRIVER_DOB").InnerText;
                        // All six unit groups must be present in the node even when empty, since
                        // each lookup reads InnerText directly and a missing element throws.
                        InspUnitNumber[0] = childnode.SelectSingleNode("UNIT_NUMBER1").InnerText;
                        InspUnitType[0] = childnode.SelectSingleNode("UNIT_TYPE1").InnerText;
                        InspUnitLicense[0] = childnode.SelectSingleNode("VEH_ST_LICENSE1").InnerText;
                        InspUnitVIN[0] = childnode.SelectSingleNode("UNIT_VIN1").InnerText;
                        InspCompany[0] = childnode.SelectSingleNode("COMPANY_NUMBER1").InnerText;
                        InspUnitNumber[1] = childnode.SelectSingleNode("UNIT_NUMBER2").InnerText;
                        InspUnitType[1] = childnode.SelectSingleNode("UNIT_TYPE2").InnerText;
                        InspUnitLicense[1] = childnode.SelectSingleNode("VEH_ST_LICENSE2").InnerText;
                        InspUnitVIN[1] = childnode.SelectSingleNode("UNIT_VIN2").InnerText;
                        InspCompany[1] = childnode.SelectSingleNode("COMPANY_NUMBER2").InnerText;
                        InspUnitNumber[2] = childnode.SelectSingleNode("UNIT_NUMBER3").InnerText;
                        InspUnitType[2] = childnode.SelectSingleNode("UNIT_TYPE3").InnerText;
                        InspUnitLicense[2] = childnode.SelectSingleNode("VEH_ST_LICENSE3").InnerText;
                        InspUnitVIN[2] = childnode.SelectSingleNode("UNIT_VIN3").InnerText;
                        InspCompany[2] = childnode.SelectSingleNode("COMPANY_NUMBER3").InnerText;
                        InspUnitNumber[3] = childnode.SelectSingleNode("UNIT_NUMBER4").InnerText;
                        InspUnitType[3] = childnode.SelectSingleNode("UNIT_TYPE4").InnerText;
                        InspUnitLicense[3] = childnode.SelectSingleNode("VEH_ST_LICENSE4").InnerText;
                        InspUnitVIN[3] = childnode.SelectSingleNode("UNIT_VIN4").InnerText;
                        InspCompany[3] = childnode.SelectSingleNode("COMPANY_NUMBER4").InnerText;
                        InspUnitNumber[4] = childnode.SelectSingleNode("UNIT_NUMBER5").InnerText;
                        InspUnitType[4] = childnode.SelectSingleNode("UNIT_TYPE5").InnerText;
                        InspUnitLicense[4] = childnode.SelectSingleNode("VEH_ST_LICENSE5").InnerText;
                        InspUnitVIN[4] = childnode.SelectSingleNode("UNIT_VIN5").InnerText;
                        InspCompany[4] = childnode.SelectSingleNode("COMPANY_NUMBER5").InnerText;
                        InspUnitNumber[5] = childnode.SelectSingleNode("UNIT_NUMBER6").InnerText;
                        InspUnitType[5] = childnode.SelectSingleNode("UNIT_TYPE6").InnerText;
                        InspUnitLicense[5] = childnode.SelectSingleNode("VEH_ST_LICENSE6").InnerText;
                        InspUnitVIN[5] = childnode.SelectSingleNode("UNIT_VIN6").InnerText;
                        InspCompany[5] = childnode.SelectSingleNode("COMPANY_NUMBER6").InnerText;
                        // Clearing before each inspection keeps violation text from the previous
                        // inspection out of the lower slots; SaveInspData reads only the first
                        // InspViolCount slots.
                        for (int i = 0; i <= 19; i++)
                        {
                            InspViolUnit[i] = "";
                            InspViolCat[i] = "";
                            InspViolOOS[i] = "";
                            InspViolCrash[i] = "";
                        }
                        InspViolCount = 0;
                        // Each child of the violation list is one violation, read in document
                        // order into the four parallel arrays at the same index.
                        nodelist = childnode.SelectSingleNode("LIST_G_RPT_REG_CP_INSP_VIOL_DETAIL").ChildNodes;
                        foreach (XmlNode node in nodelist)
                        {
                            // A violation past the last slot gets one more slot in each array.
                            if (InspViolCount == InspViolUnit.Length)
                            {
                                // Example: with 21 slots, the 22nd violation finds InspViolCount
                                // equal to 21 and grows each array to 22; the 23rd grows them to
                                // 23. All four grow together so they stay the same length.
                                Array.Resize(ref InspViolUnit, InspViolCount + 1);
                                Array.Resize(ref InspViolCat, InspViolCount + 1);
                                Array.Resize(ref InspViolOOS, InspViolCount + 1);
                                Array.Resize(ref InspViolCrash, InspViolCount + 1);
                            }
                            InspViolUnit[(int)InspViolCount] = node.SelectSingleNode("VIOL_UNIT").InnerText;
                            InspViolCat[(int)InspViolCount] = node.SelectSingleNode("VIOL_CAT").InnerText;
                            InspViolOOS[(int)InspViolCount] = node.SelectSingleNode("VIOL_OOS").InnerText;
                            InspViolCrash[(int)InspViolCount] = node.SelectSingleNode("POST_CRASH_FLAG").InnerText;
                            // checked makes the count throw OverflowException rather than wrap if
                            // an inspection ever listed more than 32767 violations.
                            checked { InspViolCount = (short)(InspViolCount + 1); }
                        }
                        // ContractID is converted into a local string because SaveInspData takes
                        // every argument by reference.
                        string argmContractID = Conversions.ToString(ContractID);
                        // The arrays are passed by reference; once grown they keep their length
                        // for the later inspections in the file.
                        SaveInspData(ref argmContractID, ref InspID, ref InspLevel, ref Inspdate, ref InspTime, ref InspState, ref InspReportNum, ref InspCounty, ref InspLocation, ref InspHM, ref InspViolationCount, ref InspOOSCount, ref InspDriverFName, ref InspDriverMName, ref InspDriverLName, ref InspDriverLicense, ref InspDriverState, ref InspDriverDOB, ref InspUnitNumber, ref InspUnitType, ref InspUnitLicense, ref InspUnitVIN, ref InspCompany, ref InspViolUnit, ref InspViolCat, ref InspViolOOS, ref InspViolCrash, ref InspViolCount);
                        // End of Inspections
                    }

                    // End For Loop for Inspections
                }

                // Crashes
                childlist = readnode.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/G_RPT_REG_CP_CRASH/G_RPT_REG_CP_CRASH_ID");
                foreach (XmlNode childnode in childlist)
                {
                    // REPORT_DATE is read with Conversions.ToDate and filtered like inspections:
                    // earlier dates are skipped, equal ones kept.
                    CrashReportDate = Conversions.ToDate(childnode.SelectSingleNode("REPORT_DATE").InnerText);
                    if (!(System.DateTime.Compare(CrashReportDate, CrashStartDate) < 0))
                    {
                        // SaveCrashData does not use this ID for its duplicate check; it matches
                        // on report date, report number and contract, and stores this ID only as
                        // FMCSAID.
                        CrashID = childnode.SelectSingleNode("RPT_REG_CP_CRASH_ID").InnerText;
                        CrashTime = childnode.SelectSingleNode("REPORT_TIME").InnerText;
                        CrashState = childnode.SelectSingleNode("STATE1").InnerText;
                        CrashCity = childnode.SelectSingleNode("CITY1").InnerText;
                        CrashCounty = childnode.SelectSingleNode("COUNTY").InnerText;
                        CrashLocation = childnode.SelectSingleNode("LOCATION").InnerText;
                        CrashReportNo = childnode.SelectSingleNode("REPORT_NUMBER").InnerText;
                        CrashInjured = childnode.SelectSingleNode("INJURIES1").InnerText;
                        CrashFatal = childnode.SelectSingleNode("FATALITIES1").InnerText;
                        CrashTowaway = childnode.SelectSingleNode("TOW_AWAY").InnerText;
                        CrashSOE[0] = childnode.SelectSingleNode("SEQ_OF_EVENTS1").InnerText;
                        CrashSOE[1] = childnode.SelectSingleNode("SEQ_OF_EVENTS2").InnerText;
                        CrashSOE[2] = childnode.SelectSingleNode("SEQ_OF_EVENTS3").InnerText;
                        CrashSOE[3] = childnode.SelectSingleNode("SEQ_OF_EVENTS4").InnerText;
                        CrashHM = childnode.SelectSingleNode("HAZMAT_FLAG").InnerText;
                        CrashDriverFName = childnode.SelectSingleNode("DRIVER_FIRST_NAME").InnerText;
                        CrashDriverMName = childnode.SelectSingleNode("DRIVER_MI").InnerText;
                        CrashDriverLName = childnode.SelectSingleNode("DRIVER_LAST_NAME").InnerText;
                        CrashDriverLicense = childnode.SelectSingleNode("DRIVER_LIC_NUMBER").InnerText;
                        CrashDriverState = childnode.SelectSingleNode("DRIVER_LIC_STATE").InnerText;
                        CrashDriverDOB = childnode.SelectSingleNode("DRIVER_BDAY").InnerText;
                        CrashVehicleLicense = childnode.SelectSingleNode("VEH_LIC_NUMBER").InnerText;
                        CrashVehicleState = childnode.SelectSingleNode("VEH_LIC_STATE").InnerText;
                        // As with inspections, the contract ID becomes a local string for the
                        // by-reference call; CrashSOE is reused and overwritten for each crash.
                        string argmContractID1 = Conversions.ToString(ContractID);
                        SaveCrashData(ref argmContractID1, ref CrashID, ref CrashReportDate, ref CrashTime, ref CrashState, ref CrashCity, ref CrashCounty, ref CrashLocation, ref CrashReportNo, ref CrashInjured, ref CrashFatal, ref CrashTowaway, ref CrashSOE, ref CrashHM, ref CrashDriverFName, ref CrashDriverMName, ref CrashDriverLName, ref CrashDriverLicense, ref CrashDriverState, ref CrashDriverDOB, ref CrashVehicleLicense, ref CrashVehicleState);
                    }

                    // End For Loop for Crashes
                }
            }

            return "Success";
        }

        /// <summary>
        /// Inserts one FMCSALog row with the server's current time as ProcessDate. It opens its own
        /// connection on each call and discards any exception, so a failed log write never stops
        /// the step being logged; that row is then simply missing from the grid.
        /// </summary>
        private void LogData(string ContractID, string mDOT, string mProcess, string mResult, long mTime)
        {
            var mCommand = new SqlCommand();
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                Connection.Open();
                mCommand.Connection = Connection;
                mCommand.CommandText = "INSERT INTO FMCSALog (ContractID,DOTNumber,Process,Result,ProcessDate,ExecutionTime) VALUES (@ContractID,@DOTNumber,@Process,@Result,GETDATE(),@ExecutionTime)";
                mCommand.Parameters.Add(new SqlParameter("@ContractID", SqlDbType.VarChar)).Value = ContractID;
                mCommand.Parameters.Add(new SqlParameter("@DOTNumber", SqlDbType.VarChar)).Value = mDOT;
                mCommand.Parameters.Add(new SqlParameter("@Process", SqlDbType.VarChar)).Value = mProcess;
                mCommand.Parameters.Add(new SqlParameter("@Result", SqlDbType.VarChar)).Value = mResult;
                // ExecutionTime is a whole number of seconds sent as a VarChar parameter, so it is
                // stored as text; Begin, End and error rows pass 0.
                mCommand.Parameters.Add(new SqlParameter("@ExecutionTime", SqlDbType.VarChar)).Value = mTime;
                mCommand.ExecuteNonQuery();
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
            }
            finally
            {
                Connection.Close();
            }
        }

        /// <summary>
        /// Inserts one SafetyScore row for a contract and date unless one already exists for that
        /// day, with notes empty and EnteredBy and EditedBy both FMCSA. Only when a new row's ID
        /// comes back does it send the score e-mail and add customer issues. Any exception,
        /// including one from those follow-up steps, is discarded, so ProcessFMCSAXML continues
        /// with the next run date.
        /// </summary>
        private void SaveSSData(string mContractID, DateTime mdate, string SS1, string SS2, string SS3, string SS4, string SS5, string SS6, string SS7, string SS8, string SS9, string SS10, string SS11, string SS12)
        {
            var mCommand = new SqlCommand();
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            string mSQL;
            long mID = 0L;
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                Connection.Open();
                mCommand.Connection = Connection;
                // Add a check to see if the record already exists for date...
                mSQL = "INSERT INTO SafetyScore (ContractID,ScoreDate,Score1,Score2,Score3,Score4,Score5,Score6,Score7,Score8,Score9,Score10,Score11,Score12,Notes,EnteredBy,EnteredDate,EditedBy,EditedDate)";
                mSQL += " SELECT @ContractID,@ScoreDate,@Score1,@Score2,@Score3,@Score4,@Score5,@Score6,@Score7,@Score8,@Score9,@Score10,@Score11,@Score12,@Notes,@EnteredBy,GETDATE(),@EnteredBy,GETDATE() ";
                // NOT EXISTS compares the stored ScoreDate cut to its day with @ScoreDate, which
                // matches when @ScoreDate falls at midnight, as GetDate's first shape and fallback
                // give. When nothing is inserted, scope_identity returns NULL.
                mSQL += " WHERE NOT EXISTS (SELECT * FROM SafetyScore WHERE ContractID=@ContractID AND CAST(ScoreDate AS DATE)=@ScoreDate);SELECT scope_identity();";
                mCommand.CommandText = mSQL;
                // @ContractID is typed BigInt but given the string form of the ID; the value is
                // converted when the command runs, and text that is not a number throws then.
                mCommand.Parameters.Add(new SqlParameter("@ContractID", SqlDbType.BigInt)).Value = mContractID;
                mCommand.Parameters.Add(new SqlParameter("@ScoreDate", SqlDbType.DateTime)).Value = mdate;
                mCommand.Parameters.Add(new SqlParameter("@Score1", SqlDbType.VarChar)).Value = SS1;
                mCommand.Parameters.Add(new SqlParameter("@Score2", SqlDbType.VarChar)).Value = SS2;
                mCommand.Parameters.Add(new SqlParameter("@Score3", SqlDbType.VarChar)).Value = SS3;
                mCommand.Parameters.Add(new SqlParameter("@Score4", SqlDbType.VarChar)).Value = SS4;
                mCommand.Parameters.Add(new SqlParameter("@Score5", SqlDbType.VarChar)).Value = SS5;
                mCommand.Parameters.Add(new SqlParameter("@Score6", SqlDbType.VarChar)).Value = SS6;
                mCommand.Parameters.Add(new SqlParameter("@Score7", SqlDbType.VarChar)).Value = SS7;
                mCommand.Parameters.Add(new SqlParameter("@Score8", SqlDbType.VarChar)).Value = SS8;
                mCommand.Parameters.Add(new SqlParameter("@Score9", SqlDbType.VarChar)).Value = SS9;
                mCommand.Parameters.Add(new SqlParameter("@Score10", SqlDbType.VarChar)).Value = SS10;
                mCommand.Parameters.Add(new SqlParameter("@Score11", SqlDbType.VarChar)).Value = SS11;
                mCommand.Parameters.Add(new SqlParameter("@Score12", SqlDbType.VarChar)).Value = SS12;
                mCommand.Parameters.Add(new SqlParameter("@Notes", SqlDbType.VarChar)).Value = "";
                mCommand.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA";
                // ExecuteScalar returns the first column of the first result set, which is the
                // scope_identity SELECT, since the INSERT yields no result set.
                mID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));

                // Add Safety Score Customer Issues
                if (mID > 0L)
                {
                    // SendEmailSS reuses this open connection and runs before the issues are
                    // added, so an exception from it skips the issue step as well.
                    SendEmailSS(ref Connection, mID, Conversions.ToLong(mContractID));
                    // The new row's ID is narrowed to int for Logic.SafetyScore, and AddIssues
                    // receives that object's customer.
                    var oT = new Logic.SafetyScore(Convert.ToInt32(mID));
                    var oQ = oT.customer;
                    oT.AddIssues(oQ);
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
            }
            finally
            {
                Connection.Close();
            }
        }

        /// <summary>
        /// Builds and stores the safety score notification for one new score row, all on the
        /// caller's open connection. It needs a company sender address and the score row with its
        /// date; if either is missing it returns without creating an e-mail. Each reader is closed
        /// by its using block before the next command runs, since a connection without multiple
        /// active result sets allows one open reader at a time.
        /// </summary>
        private void SendEmailSS(ref SqlConnection connection, long SSID, long ContractID)
        {
            var Con = new SqlConnection(Logic.Database.ConnectionString);
            var Comm = new SqlCommand();
            string mEmailFrom;
            string mBodySubject;
            string mTEXT;
            // Reads the sender address and the subject and body templates from Company joined to
            // CompanyEmails; only the first row returned is used.
            var Comm1 = new SqlCommand("SELECT e.Address,c.emailFMCSASSPostedSubject,emailFMCSASSPostedBody\r\n             FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailFMCSASSPostedFromId", connection);
            string ssData;
            // SafetyScoreSetup is joined with a comma, so each of its rows pairs with the score
            // row, and the reader below uses only the first. Each threshold takes the passenger
            // value for a passenger carrier, else the hazmat value when that flag is set, else the
            // plain value, so passenger wins when both flags are set.
            var Comm2 = new SqlCommand("SELECT SafetyScore.ID AS SSID,SafetyScore.ScoreDate,sss.Score1Name,sss.Score2Name,sss.Score3Name,sss.Score4Name,sss.Score5Name,sss.Score6Name,sss.Score7Name,sss.Score8Name,sss.Score9Name,sss.Score10Name,sss.Score11Name,sss.Score12Name,\r\nSafetyScore.Score1,SafetyScore.Score2,SafetyScore.Score3,SafetyScore.Score4,SafetyScore.Score5,SafetyScore.Score6,SafetyScore.Score7,SafetyScore.Score8,SafetyScore.Score9,SafetyScore.Score10,SafetyScore.Score11,SafetyScore.Score12,\r\nSafetyScore.Notes,Customer.Name AS CustomerName\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score1Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score1Hazmat ELSE SSS.Score1 END AS ScoreThreshold01\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score2Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score2Hazmat ELSE SSS.Score2 END AS ScoreThreshold02\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score3Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score3Hazmat ELSE SSS.Score3 END AS ScoreThreshold03\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score4Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score4Hazmat ELSE SSS.Score4 END AS ScoreThreshold04\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score5Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score5Hazmat ELSE SSS.Score5 END AS ScoreThreshold05\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score6Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score6Hazmat ELSE SSS.Score6 END AS ScoreThreshold06\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score7Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score7Hazmat ELSE SSS.Score7 END AS ScoreThreshold07\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score8Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score8Hazmat ELSE SSS.Score8 END AS ScoreThreshold08\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score9Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score9Hazmat ELSE SSS.Score9 END AS ScoreThreshold09\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score10Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score10Hazmat ELSE SSS.Score10 END AS ScoreThreshold10\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score11Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score11Hazmat ELSE SSS.Score11 END AS ScoreThreshold11\r\n,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score12Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score12Hazmat ELSE SSS.Score12 END AS ScoreThreshold12\r\nFROM SafetyScore LEFT JOIN ServiceContract ON SafetyScore.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID,SafetyScoreSetup SSS\r\nWHERE SafetyScore.ID=@ID", connection);
            Comm2.Parameters.AddWithValue("ID", SSID);
            string emailTo;
            var Comm3 = new SqlCommand("SELECT Email FROM ClientStaff WHERE ContractID=@ContractID AND ISNULL(ENFMCSASS,0)=1 AND ISNULL(Email,'')<>''", connection);
            string emailBody;

            // FMCSA
            using (SqlDataReader mReadComp = Comm1.ExecuteReader())
            {
                if (!mReadComp.Read() || string.IsNullOrEmpty(Conversions.ToString(mReadComp[0])))
                {
                    return;
                }
                mEmailFrom = Conversions.ToString(mReadComp[0]);
                mBodySubject = Conversions.ToString(mReadComp[1]);
                mTEXT = Conversions.ToString(mReadComp[2]);
            }

            ssData = "";
            using (SqlDataReader mReadDataSS = Comm2.ExecuteReader())
            {
                // Column 1 is ScoreDate; a missing row or a NULL date ends the method with no
                // e-mail.
                if (!mReadDataSS.Read() || Information.IsDBNull(mReadDataSS[1]))
                {
                    return;
                }
                // ScoreDate is formatted as MM/dd/yyyy on the first line of the score block.
                ssData = "Score Date: " + Strings.Format(RuntimeHelpers.GetObjectValue(mReadDataSS["ScoreDate"]), "MM/dd/yyyy") + "\r\n";
                // Each line reads name (Intervention Threshold [threshold]): score. Lines follow
                // slot order 1, 7, 2, 5, 4, 6, 3, 12, 8, 9, 10, 11, which with the slot mapping in
                // ProcessFMCSAXML lists the eight percentiles first and the ISS and out-of-service
                // values last.
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score1Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold01"]), "]): "), mReadDataSS["Score1"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score7Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold07"]), "]): "), mReadDataSS["Score7"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score2Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold02"]), "]): "), mReadDataSS["Score2"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score5Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold05"]), "]): "), mReadDataSS["Score5"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score4Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold04"]), "]): "), mReadDataSS["Score4"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score6Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold06"]), "]): "), mReadDataSS["Score6"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score3Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold03"]), "]): "), mReadDataSS["Score3"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score12Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold12"]), "]): "), mReadDataSS["Score12"]), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score8Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold08"]), "]): "), mReadDataSS["Score8"]), "\r\n")));
                // Slots 9 to 11 are passed through JR.GetValue and rounded to one decimal by
                // Math.Round, which rounds halves to even by default, so 12.25 prints as 12.2; the
                // other slots print as stored.
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score9Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold09"]), "]): "), Math.Round(JR.GetValue(Conversions.ToString(mReadDataSS["Score9"])), 1)), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score10Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold10"]), "]): "), Math.Round(JR.GetValue(Conversions.ToString(mReadDataSS["Score10"])), 1)), "\r\n")));
                ssData = Conversions.ToString(Operators.AddObject(ssData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(mReadDataSS["Score11Name"], " (Intervention Threshold ["), mReadDataSS["ScoreThreshold11"]), "]): "), Math.Round(JR.GetValue(Conversions.ToString(mReadDataSS["Score11"])), 1)), "\r\n")));
                // Only the subject gets the customer name, through the #CUSTOMERNAME# token; the
                // score block goes into the body through #SSDATA#.
                mBodySubject = mBodySubject.Replace("#CUSTOMERNAME#", Convert.ToString(mReadDataSS["CustomerName"]));
            }

            // Get Email Addresses
            emailTo = "";
            Comm3.Parameters.AddWithValue("ContractID", ContractID);
            using (SqlDataReader mReadEmails = Comm3.ExecuteReader())
            {
                // Each address is followed by a semicolon, so two staff give a;b; with a trailing
                // separator, and no staff leaves EmailTo empty while the e-mail is still created.
                while (mReadEmails.Read())
                    emailTo = Conversions.ToString(Operators.AddObject(emailTo, Operators.ConcatenateObject(mReadEmails["Email"], ";")));
            }

            // Add the variables
            emailBody = mTEXT.Replace("#SSDATA#", ssData);
            // The sender address doubles as the display name, KeepSubject is set true, and Create
            // writes through the caller's connection.
            var mEmailClass = new Logic.AutomationServer_EmailsSent();
            mEmailClass.EmailTo = emailTo;
            mEmailClass.EmailSubject = mBodySubject;
            mEmailClass.EmailFrom = mEmailFrom;
            mEmailClass.EmailFromName = mEmailFrom;
            mEmailClass.EmailBody = emailBody;
            mEmailClass.KeepSubject = true;
            mEmailClass.Create(connection);
        }

        /// <summary>
        /// Stores one FMCSA roadside inspection for a contract unless one with the same FMCSA ID is
        /// already stored, then inserts one Violations row per violation, e-mails staff unless
        /// DisableEmail is true, and adds an issue. All SQL runs on one command whose parameter
        /// list only grows, so each later statement uses parameters added earlier. Nothing runs in
        /// a transaction and any exception is discarded, so a failure part way leaves the rows
        /// already inserted.
        /// </summary>
        internal static void SaveInspData(ref string mContractID, ref string mID, ref string mLevel, ref DateTime mdate, ref string mTime, ref string mState, ref string mReportNo, ref string mCounty, ref string mLocation, ref string mHM, ref string mViolationCount, ref string mOOSCount, ref string mDriverFName, ref string mDriverMName, ref string mDriverLName, ref string mDriverLicense, ref string mDriverState, ref string mDriverDOB, ref string[] mInspUnitNo, ref string[] mInspUnitType, ref string[] mInspUnitLicense, ref string[] mInspVIN, ref string[] mInspCompany, ref string[] mInspViolUnit, ref string[] mInspViolCat, ref string[] mInspViolOOS, ref string[] mInspViolCrash, ref short mInspViolCount, bool DisableEmail = false)
        {
            var mCommand = new SqlCommand();
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            string mSQL;
            long mDriverID = 0L;
            long mInspectionID = 0L;
            long mVehicleID = 0L;
            long mVehicle2ID = 0L;
            long mVehicle3ID = 0L;
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                Connection.Open();
                mCommand.Connection = Connection;
                // Check if already posted
                mSQL = "SELECT ISNULL(ID,0) FROM RoadsideInspection WHERE FMCSAID=@FMCSAID AND ContractID=@ContractID";
                mCommand.CommandText = mSQL;
                // Both keys are typed BigInt; @FMCSAID carries the INSPECTION_ID text, converted
                // when the query runs.
                mCommand.Parameters.Add(new SqlParameter("@ContractID", SqlDbType.BigInt)).Value = mContractID;
                mCommand.Parameters.Add(new SqlParameter("@FMCSAID", SqlDbType.BigInt)).Value = mID;
                // The lookup result passes through JR.GetValue and rounding, and only a result of
                // 0 leads to the insert branch, so an inspection found here is left as stored,
                // with no update.
                mInspectionID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                if (mInspectionID == 0L)
                {
                    // The driver is looked up only when licence number, licence state and birth
                    // date are all present; otherwise DriverID stays 0 and the name is stored only
                    // as text. A DOB value that cannot be converted to a date throws, and the
                    // empty catch then leaves the inspection unstored.
                    if (Operators.CompareString(mDriverLicense, "", false) != 0 & Operators.CompareString(mDriverState, "", false) != 0 & Operators.CompareString(mDriverDOB, "", false) != 0)
                    {
                        mSQL = "SELECT ISNULL(ID,0) FROM Driver WHERE ContractID=@ContractID AND CAST(DOB AS DATE)=@DOB AND DLNumber=@DLNumber AND DLState=@DLState";
                        mCommand.CommandText = mSQL;
                        mCommand.Parameters.Add(new SqlParameter("@DOB", SqlDbType.Date)).Value = mDriverDOB;
                        mCommand.Parameters.Add(new SqlParameter("@DLNumber", SqlDbType.VarChar)).Value = mDriverLicense;
                        mCommand.Parameters.Add(new SqlParameter("@DLState", SqlDbType.VarChar)).Value = mDriverState;
                        mDriverID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    }

                    // @VIN is added once before the checks, with an empty value, and each of the
                    // three lookups below only changes its value.
                    mCommand.Parameters.Add(new SqlParameter("@VIN", SqlDbType.VarChar)).Value = "";
                    // Each of the first three units with a VIN is matched to a Vehicle of this
                    // contract; a unit with no VIN keeps its ID at 0.
                    if (Operators.CompareString(mInspVIN[0], "", false) != 0)
                    {
                        mSQL = "SELECT ISNULL(ID,0) FROM Vehicle WHERE ContractID=@ContractID AND VIN=@VIN";
                        mCommand.CommandText = mSQL;
                        mCommand.Parameters["@VIN"].Value = mInspVIN[0];
                        mVehicleID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    }

                    if (Operators.CompareString(mInspVIN[1], "", false) != 0)
                    {
                        mSQL = "SELECT ISNULL(ID,0) FROM Vehicle WHERE ContractID=@ContractID AND VIN=@VIN";
                        mCommand.CommandText = mSQL;
                        mCommand.Parameters["@VIN"].Value = mInspVIN[1];
                        mVehicle2ID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    }

                    if (Operators.CompareString(mInspVIN[2], "", false) != 0)
                    {
                        mSQL = "SELECT ISNULL(ID,0) FROM Vehicle WHERE ContractID=@ContractID AND VIN=@VIN";
                        mCommand.CommandText = mSQL;
                        mCommand.Parameters["@VIN"].Value = mInspVIN[2];
                        mVehicle3ID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    }

                    // The insert reuses @ContractID and @FMCSAID from the duplicate check. Units 1
                    // to 4 are stored as text, units 1 to 3 also by vehicle ID, and units 5 and 6
                    // are not stored.
                    mSQL = "INSERT INTO RoadsideInspection (ContractID, InspectionDate, DriverID, DriverName, Vehicle1ID, Vehicle1Desc, Vehicle2ID, Vehicle2Desc, Vehicle3ID, Vehicle3Desc, HaveCopy, InspectionDesc, EnteredBy, EnteredDate, EditedBy, EditedDate, LevelOfInspection, Jurisdiction, NoViolations, EvidenceOfRepair, ViolationDiscovered, FMCSAID, InspectionTime, InspectionState, InspectionReportNo, InspectionCounty, InspectionLocation, InspectionHM, InspectionViolationCount, InspectionOOSCount, InspectionDriverLicense, InspectionDriverState, InspectionDriverDOB, InspectionVehicleType1, InspectionVehicleLicense1, InspectionVehicleVIN1, InspectionVehicleUnit1, InspectionVehicleType2, InspectionVehicleLicense2, InspectionVehicleVIN2, InspectionVehicleUnit2, InspectionVehicleType3, InspectionVehicleLicense3, InspectionVehicleVIN3, InspectionVehicleUnit3, InspectionVehicleType4, InspectionVehicleLicense4, InspectionVehicleVIN4, InspectionVehicleUnit4)";
                    mSQL += " VALUES (@ContractID, @InspectionDate, @DriverID, @DriverName, @Vehicle1ID, @Vehicle1Desc, @Vehicle2ID, @Vehicle2Desc, @Vehicle3ID, @Vehicle3Desc, @HaveCopy, @InspectionDesc, @EnteredBy,GETDATE(), @EnteredBy, GETDATE(), @LevelOfInspection, @Jurisdiction, @NoViolations, @EvidenceOfRepair, @ViolationDiscovered, @FMCSAID, @InspectionTime, @InspectionState, @InspectionReportNo, @InspectionCounty, @InspectionLocation, @InspectionHM, @InspectionViolationCount, @InspectionOOSCount, @InspectionDriverLicense, @InspectionDriverState, @InspectionDriverDOB, @InspectionVehicleType1, @InspectionVehicleLicense1, @InspectionVehicleVIN1, @InspectionVehicleUnit1, @InspectionVehicleType2, @InspectionVehicleLicense2, @InspectionVehicleVIN2, @InspectionVehicleUnit2, @InspectionVehicleType3, @InspectionVehicleLicense3, @InspectionVehicleVIN3, @InspectionVehicleUnit3, @InspectionVehicleType4, @InspectionVehicleLicense4, @InspectionVehicleVIN4, @InspectionVehicleUnit4);SELECT scope_identity();";
                    mCommand.CommandText = mSQL;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionDate", SqlDbType.DateTime)).Value = mdate;
                    mCommand.Parameters.Add(new SqlParameter("@DriverID", SqlDbType.BigInt)).Value = mDriverID;
                    // DriverName is last name, a comma and space, first name, a space, then middle
                    // initial, giving LAST, FIRST M; empty parts leave their separators in place.
                    mCommand.Parameters.Add(new SqlParameter("@DriverName", SqlDbType.VarChar)).Value = mDriverLName + ", " + mDriverFName + " " + mDriverMName;
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle1ID", SqlDbType.BigInt)).Value = mVehicleID;
                    // Vehicle1Desc receives the company unit number, the same value stored in
                    // InspectionVehicleUnit1.
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle1Desc", SqlDbType.VarChar)).Value = mInspCompany[0];
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle2ID", SqlDbType.BigInt)).Value = mVehicle2ID;
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle2Desc", SqlDbType.VarChar)).Value = mInspCompany[1];
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle3ID", SqlDbType.BigInt)).Value = mVehicle3ID;
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle3Desc", SqlDbType.VarChar)).Value = mInspCompany[2];
                    mCommand.Parameters.Add(new SqlParameter("@HaveCopy", SqlDbType.Bit)).Value = false;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionDesc", SqlDbType.VarChar)).Value = "";
                    mCommand.Parameters.Add(new SqlParameter("@LevelOfInspection", SqlDbType.VarChar)).Value = mLevel;
                    mCommand.Parameters.Add(new SqlParameter("@Jurisdiction", SqlDbType.VarChar)).Value = mState;
                    // NoViolations and ViolationDiscovered are always opposite: NoViolations is
                    // true only when the JR.GetValue results for the violation and OOS counts sum
                    // to 0.
                    mCommand.Parameters.Add(new SqlParameter("@NoViolations", SqlDbType.Bit)).Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(JR.GetValue(mViolationCount) + JR.GetValue(mOOSCount) == 0d, true, false));
                    mCommand.Parameters.Add(new SqlParameter("@EvidenceOfRepair", SqlDbType.Bit)).Value = false;
                    mCommand.Parameters.Add(new SqlParameter("@ViolationDiscovered", SqlDbType.Bit)).Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(JR.GetValue(mViolationCount) + JR.GetValue(mOOSCount) == 0d, false, true));
                    mCommand.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA";
                    mCommand.Parameters.Add(new SqlParameter("@InspectionTime", SqlDbType.VarChar)).Value = mTime;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionState", SqlDbType.VarChar)).Value = mState;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionReportNo", SqlDbType.VarChar)).Value = mReportNo;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionCounty", SqlDbType.VarChar)).Value = mCounty;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionLocation", SqlDbType.VarChar)).Value = mLocation;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionHM", SqlDbType.VarChar)).Value = mHM;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionViolationCount", SqlDbType.VarChar)).Value = mViolationCount;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionOOSCount", SqlDbType.VarChar)).Value = mOOSCount;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionDriverLicense", SqlDbType.VarChar)).Value = mDriverLicense;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionDriverState", SqlDbType.VarChar)).Value = mDriverState;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionDriverDOB", SqlDbType.VarChar)).Value = mDriverDOB;
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleType1", SqlDbType.VarChar)).Value = mInspUnitType[0];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleLicense1", SqlDbType.VarChar)).Value = mInspUnitLicense[0];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleVIN1", SqlDbType.VarChar)).Value = mInspVIN[0];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleUnit1", SqlDbType.VarChar)).Value = mInspCompany[0];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleType2", SqlDbType.VarChar)).Value = mInspUnitType[1];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleLicense2", SqlDbType.VarChar)).Value = mInspUnitLicense[1];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleVIN2", SqlDbType.VarChar)).Value = mInspVIN[1];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleUnit2", SqlDbType.VarChar)).Value = mInspCompany[1];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleType3", SqlDbType.VarChar)).Value = mInspUnitType[2];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleLicense3", SqlDbType.VarChar)).Value = mInspUnitLicense[2];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleVIN3", SqlDbType.VarChar)).Value = mInspVIN[2];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleUnit3", SqlDbType.VarChar)).Value = mInspCompany[2];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleType4", SqlDbType.VarChar)).Value = mInspUnitType[3];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleLicense4", SqlDbType.VarChar)).Value = mInspUnitLicense[3];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleVIN4", SqlDbType.VarChar)).Value = mInspVIN[3];
                    mCommand.Parameters.Add(new SqlParameter("@InspectionVehicleUnit4", SqlDbType.VarChar)).Value = mInspCompany[3];
                    // The batch's SELECT scope_identity returns the new inspection's ID, which
                    // keys the violation rows, the e-mail and the issue.
                    mInspectionID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    mSQL = "INSERT INTO Violations (ContractID, RoadsideInspectionID, DriverID, VehicleID, Unit, Category, OOS, Crash, EnteredDate, EnteredBy, EditedDate, EditedBy)";
                    mSQL += " VALUES (@ContractID, @RoadsideInspectionID, @DriverID, @VehicleID, @Unit, @Category, @OOS, @Crash, GETDATE(), @EnteredBy, GETDATE(), @EnteredBy);SELECT scope_identity();";
                    mCommand.CommandText = mSQL;
                    // The violation insert reuses @ContractID, @DriverID and @EnteredBy from the
                    // inspection insert; the five per-violation parameters are added once here and
                    // only their values change in the loop.
                    mCommand.Parameters.Add(new SqlParameter("@RoadsideInspectionID", SqlDbType.BigInt)).Value = mInspectionID;
                    mCommand.Parameters.Add(new SqlParameter("@VehicleID", SqlDbType.BigInt)).Value = 0;
                    mCommand.Parameters.Add(new SqlParameter("@Unit", SqlDbType.VarChar)).Value = "";
                    mCommand.Parameters.Add(new SqlParameter("@Category", SqlDbType.VarChar)).Value = "";
                    mCommand.Parameters.Add(new SqlParameter("@OOS", SqlDbType.VarChar)).Value = "";
                    mCommand.Parameters.Add(new SqlParameter("@Crash", SqlDbType.VarChar)).Value = "";
                    // Example: 3 violations give loopTo 2 and inserts for slots 0, 1 and 2; 0
                    // violations give -1 and the loop body never runs.
                    var loopTo = checked(mInspViolCount - 1);
                    for (int i = 0; i <= loopTo; i++)
                    {
                        // Unit D ties the violation to no vehicle (0); 1, 2 and 3 use the matching
                        // looked-up vehicle ID; any other unit code leaves @VehicleID as set for
                        // the previous violation, or 0 for the first.
                        if (Operators.CompareString(mInspViolUnit[i], "D", false) == 0)
                        {
                            mCommand.Parameters["@VehicleID"].Value = 0;
                        }
                        else if (Operators.CompareString(mInspViolUnit[i], "1", false) == 0)
                        {
                            mCommand.Parameters["@VehicleID"].Value = mVehicleID;
                        }
                        else if (Operators.CompareString(mInspViolUnit[i], "2", false) == 0)
                        {
                            mCommand.Parameters["@VehicleID"].Value = mVehicle2ID;
                        }
                        else if (Operators.CompareString(mInspViolUnit[i], "3", false) == 0)
                        {
                            mCommand.Parameters["@VehicleID"].Value = mVehicle3ID;
                        }

                        mCommand.Parameters["@Unit"].Value = mInspViolUnit[i];
                        mCommand.Parameters["@Category"].Value = mInspViolCat[i];
                        mCommand.Parameters["@OOS"].Value = mInspViolOOS[i];
                        mCommand.Parameters["@Crash"].Value = mInspViolCrash[i];
                        // Each ExecuteNonQuery inserts one violation; the trailing scope_identity
                        // result is not read.
                        mCommand.ExecuteNonQuery();
                    }

                    // Send Notification
                    if (!DisableEmail) SendEmailRoadsideInsp(ref Connection, mInspectionID, Conversions.ToLong(mContractID));
                    // Add Issue Tracking
                    var oT = new Logic.RoadsideInspection(Convert.ToInt32(mInspectionID));
                    // The issue is added after the e-mail, so if SendEmailRoadsideInsp throws, no
                    // issue is added while the inserted rows stay.
                    oT.AddIssue();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
            }
            finally
            {
                Connection.Close();
            }
        }

        /// <summary>
        /// Builds the inspection notification from the stored inspection and its violations on the
        /// caller's connection. It returns without creating an e-mail when the company has no
        /// sender address or the inspection row is missing or has no date. Its readers are closed
        /// one after another, as in SendEmailSS, because they share one connection.
        /// </summary>
        private static void SendEmailRoadsideInsp(ref SqlConnection connection, long InspID, long ContractID)
        {
            // Roadside Inspection
            var Con = new SqlConnection(Logic.Database.ConnectionString);
            var Comm = new SqlCommand();
            string mEmailFrom;
            string mBodySubject;
            string mTEXT;
            var Comm1 = new SqlCommand("SELECT e.Address,c.emailFMCSARoadsideInspPostedSubject,emailFMCSARoadsideInspPostedBody\r\n             FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailFMCSARoadsideInspPostedFromId", connection);
            string inspData;
            var Comm2 = new SqlCommand("SELECT RoadsideInspection.ID AS InspectionID,\r\nRoadsideInspection.InspectionDate,RoadsideInspection.InspectionTime,RoadsideInspection.InspectionState,RoadsideInspection.InspectionCounty,RoadsideInspection.InspectionLocation,RoadsideInspection.InspectionReportNo,\r\nRoadsideInspection.InspectionHM,RoadsideInspection.InspectionViolationCount,RoadsideInspection.InspectionOOSCount,RoadsideInspection.DriverName,RoadsideInspection.Vehicle1Desc,RoadsideInspection.Vehicle2Desc,RoadsideInspection.Vehicle3Desc\r\n            ,Customer.Name AS CustomerName\r\n            FROM RoadsideInspection LEFT JOIN ServiceContract ON RoadsideInspection.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\nWHERE RoadsideInspection.ID=@ID", connection);
            var Comm3 = new SqlCommand("SELECT Violations.ID,Violations.Unit,Violations.Category,ViolationCodes.Description,Violations.OOS,Violations.Crash,Violations.EnteredDate,Violations.EnteredBy,Violations.EditedBy,Violations.EditedDate\r\n                    FROM Violations LEFT JOIN ViolationCodes ON Violations.Category=ViolationCodes.Code WHERE Violations.RoadsideInspectionID=@ID\r\n                    ORDER BY Violations.Unit,Violations.ID", connection);
            string emailTo;
            var Comm4 = new SqlCommand("SELECT Email FROM ClientStaff WHERE ContractID=@ContractID AND ISNULL(ENFMCSARoadsideInsp,0)=1 AND ISNULL(Email,'')<>''", connection);
            string emailBody;

            // FMCSA
            using (SqlDataReader mReadComp = Comm1.ExecuteReader())
            {
                if (!mReadComp.Read() || string.IsNullOrEmpty(Conversions.ToString(mReadComp[0])))
                {
                    return;
                }
                mEmailFrom = Conversions.ToString(mReadComp[0]);
                mBodySubject = Conversions.ToString(mReadComp[1]);
                mTEXT = Conversions.ToString(mReadComp[2]);
            }

            inspData = "";
            Comm2.Parameters.AddWithValue("ID", InspID);
            using (SqlDataReader mReadData = Comm2.ExecuteReader())
            {
                if (!mReadData.Read() || Information.IsDBNull(mReadData[1]))
                {
                    return;
                }
                // The block lists date (MM/dd/yyyy), time, state, county, location, report number,
                // HM, both counts, driver name and vehicles 1 and 2, then a heading under which
                // each violation follows.
                inspData = "Inspection Date: " + Strings.Format(RuntimeHelpers.GetObjectValue(mReadData["InspectionDate"]), "MM/dd/yyyy") + "\r\n";
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Inspection Time: ", mReadData["InspectionTime"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("State: ", mReadData["InspectionState"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("County: ", mReadData["InspectionCounty"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Location: ", mReadData["InspectionLocation"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Report No: ", mReadData["InspectionReportNo"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("HM: ", mReadData["InspectionHM"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Violation Count: ", mReadData["InspectionViolationCount"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("OOS Count: ", mReadData["InspectionOOSCount"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Driver Name: ", mReadData["DriverName"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Vehicle 1: ", mReadData["Vehicle1Desc"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Vehicle 2: ", mReadData["Vehicle2Desc"]), "\r\n")));
                // Two blank lines separate the inspection details from the violation list.
                inspData += "\r\n\r\n";
                inspData += "Violation(s):\r\n";
                // Only the subject gets the customer name; the block goes into the body through
                // #INSPECTIONDATA#.
                mBodySubject = mBodySubject.Replace("#CUSTOMERNAME#", Conversions.ToString(mReadData["CustomerName"]));
            }

            Comm3.Parameters.AddWithValue("ID", InspID);
            using (SqlDataReader mViolData = Comm3.ExecuteReader())
            {
                // Violations come ordered by unit then ID, one per line as three spaces, then
                // unit, category and the code description from ViolationCodes joined by ' - '; an
                // inspection without violations ends the block with the heading alone.
                while (mViolData.Read())
                    inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject("   ", mViolData["Unit"]), " - "), mViolData["Category"]), " - "), mViolData["Description"]), "\r\n")));
            }

            // Get Email Addresses
            emailTo = "";
            // Recipients are contract staff flagged for inspection notices with a non-empty
            // e-mail, each address followed by a semicolon.
            Comm4.Parameters.AddWithValue("ContractID", ContractID);
            using (SqlDataReader mReadEmails = Comm4.ExecuteReader())
            {
                while (mReadEmails.Read())
                    emailTo = Conversions.ToString(Operators.AddObject(emailTo, Operators.ConcatenateObject(mReadEmails["Email"], ";")));
            }

            // Add the variables
            emailBody = mTEXT.Replace("#INSPECTIONDATA#", inspData);
            // Same e-mail fields as SendEmailSS, created through the caller's connection.
            var mEmailClass = new Logic.AutomationServer_EmailsSent();
            mEmailClass.EmailTo = emailTo;
            mEmailClass.EmailSubject = mBodySubject;
            mEmailClass.EmailFrom = mEmailFrom;
            mEmailClass.EmailFromName = mEmailFrom;
            mEmailClass.EmailBody = emailBody;
            mEmailClass.KeepSubject = true;
            mEmailClass.Create(connection);
        }

        /// <summary>
        /// Stores one FMCSA crash as an Accident row for a contract unless one with the same report
        /// date, report number and contract exists, then e-mails staff unless DisableEmail is true.
        /// Driver and vehicle IDs are looked up when enough details are present, else left at 0.
        /// Everything runs on one command whose parameters accumulate, and any exception is
        /// discarded, leaving the caller no sign of failure.
        /// </summary>
        internal static void SaveCrashData(ref string mContractID, ref string mID, ref DateTime mdate, ref string mTime, ref string mState, ref string mCity, ref string mCounty, ref string mLocation, ref string mReportNo, ref string mInjured, ref string mFatal, ref string mTowaway, ref string[] mSOE, ref string mHM, ref string mDriverFName, ref string mDriverMName, ref string mDriverLName, ref string mDriverLicense, ref string mDriverState, ref string mDriverDOB, ref string mVehicleLicense, ref string mVehicleState, bool DisableEmail = false)
        {
            var mCommand = new SqlCommand();
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            string mSQL;
            long mDriverID = 0L;
            long mVehicleID = 0L;
            long mAccidentID = 0L;
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                Connection.Open();
                mCommand.Connection = Connection;
                // Check if already posted
                mSQL = "SELECT ISNULL(ID,0) FROM Accident WHERE CAST(Accidentdate AS DATE)=Cast(@CrashDate AS DATE) AND CrashReportNo=@CrashReportNo AND ContractID=@ContractID";
                mCommand.CommandText = mSQL;
                // The duplicate check compares both sides cut to a date, so a crash already stored
                // with a different time on the same day still matches.
                mCommand.Parameters.Add(new SqlParameter("@ContractID", SqlDbType.BigInt)).Value = mContractID;
                mCommand.Parameters.Add(new SqlParameter("@CrashReportNo", SqlDbType.VarChar)).Value = mReportNo;
                mCommand.Parameters.Add(new SqlParameter("@CrashDate", SqlDbType.Date)).Value = mdate;
                mAccidentID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                if (mAccidentID == 0L)
                {
                    // Same driver match as SaveInspData: licence number, state and DOB must all be
                    // non-empty, or DriverID stays 0.
                    if (Operators.CompareString(mDriverLicense, "", false) != 0 & Operators.CompareString(mDriverState, "", false) != 0 & Operators.CompareString(mDriverDOB, "", false) != 0)
                    {
                        mSQL = "SELECT ISNULL(ID,0) FROM Driver WHERE ContractID=@ContractID AND CAST(DOB AS DATE)=@DOB AND DLNumber=@DLNumber AND DLState=@DLState";
                        mCommand.CommandText = mSQL;
                        mCommand.Parameters.Add(new SqlParameter("@DOB", SqlDbType.Date)).Value = mDriverDOB;
                        mCommand.Parameters.Add(new SqlParameter("@DLNumber", SqlDbType.VarChar)).Value = mDriverLicense;
                        mCommand.Parameters.Add(new SqlParameter("@DLState", SqlDbType.VarChar)).Value = mDriverState;
                        mDriverID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    }

                    // The vehicle is matched by tag number and tag state, both required, since the
                    // crash data read by ProcessFMCSAXML has only a licence number and state for
                    // the vehicle; otherwise VehicleID stays 0.
                    if (Operators.CompareString(mVehicleState, "", false) != 0 & Operators.CompareString(mVehicleLicense, "", false) != 0)
                    {
                        mSQL = "SELECT ISNULL(ID,0) FROM Vehicle WHERE ContractID=@ContractID AND TagNumber=@TagNumber AND TagState=@TagState";
                        mCommand.CommandText = mSQL;
                        mCommand.Parameters.Add(new SqlParameter("@TagNumber", SqlDbType.VarChar)).Value = mVehicleLicense;
                        mCommand.Parameters.Add(new SqlParameter("@TagState", SqlDbType.VarChar)).Value = mVehicleState;
                        mVehicleID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    }

                    // The insert reuses @ContractID and @CrashReportNo from the duplicate check,
                    // while AccidentDate gets its own parameter.
                    mSQL = "INSERT INTO Accident (ContractID, DriverID, DriverName, VehicleID, VehicleDesc, AccidentDate,CityState, NumberInjured,NumberFatal,VehicleTowed,HazMatRelease,AccidentReport,Recordable,Description, EnteredBy, EnteredDate, EditedBy, EditedDate, Cited,PostAccidentDocumentation,Vehicle2ID,Vehicle2Desc,Vehicle3ID,Vehicle3Desc,FMCSAID,CrashTime,CrashCounty,CrashLocation,CrashReportNo,DriverLicense,DriverState,DriverDOB)";
                    mSQL += " VALUES (@ContractID, @DriverID, @DriverName, @VehicleID, @VehicleDesc, @AccidentDate, @CityState, @NumberInjured,@NumberFatal,@VehicleTowed,@HazMatRelease,@AccidentReport,@Recordable,@Description, @EnteredBy,GETDATE(), @EnteredBy, GETDATE(), @Cited, @PostAccidentDocumentation,@Vehicle2ID, @Vehicle2Desc, @Vehicle3ID, @Vehicle3Desc,@FMCSAID,@CrashTime,@CrashCounty,@CrashLocation,@CrashReportNo,@DriverLicense,@DriverState,@DriverDOB);SELECT scope_identity();";
                    mCommand.CommandText = mSQL;
                    mCommand.Parameters.Add(new SqlParameter("@DriverID", SqlDbType.BigInt)).Value = mDriverID;
                    mCommand.Parameters.Add(new SqlParameter("@DriverName", SqlDbType.VarChar)).Value = mDriverLName + ", " + mDriverFName + " " + mDriverMName;
                    mCommand.Parameters.Add(new SqlParameter("@VehicleID", SqlDbType.BigInt)).Value = mVehicleID;
                    // VehicleDesc is state then licence, and CityState is city then state, each
                    // joined by one space; empty parts leave a lone space.
                    mCommand.Parameters.Add(new SqlParameter("@VehicleDesc", SqlDbType.VarChar)).Value = mVehicleState + " " + mVehicleLicense;
                    mCommand.Parameters.Add(new SqlParameter("@AccidentDate", SqlDbType.DateTime)).Value = mdate;
                    mCommand.Parameters.Add(new SqlParameter("@CityState", SqlDbType.VarChar)).Value = mCity + " " + mState;
                    // The injured and fatal counts are passed through JR.GetValue into Int
                    // parameters.
                    mCommand.Parameters.Add(new SqlParameter("@NumberInjured", SqlDbType.Int)).Value = JR.GetValue(mInjured);
                    mCommand.Parameters.Add(new SqlParameter("@NumberFatal", SqlDbType.Int)).Value = JR.GetValue(mFatal);
                    // The towed and hazmat flags are true only for the exact upper-case text YES;
                    // Yes, Y or anything else stores false.
                    mCommand.Parameters.Add(new SqlParameter("@VehicleTowed", SqlDbType.Bit)).Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(mTowaway, "YES", false) == 0, true, false));
                    mCommand.Parameters.Add(new SqlParameter("@HazMatRelease", SqlDbType.Bit)).Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(mHM, "YES", false) == 0, true, false));
                    // For every FMCSA crash AccidentReport, Cited and PostAccidentDocumentation
                    // start false, Recordable starts true, and vehicles 2 and 3 are left empty
                    // with ID 0.
                    mCommand.Parameters.Add(new SqlParameter("@AccidentReport", SqlDbType.Bit)).Value = false;
                    mCommand.Parameters.Add(new SqlParameter("@Recordable", SqlDbType.Bit)).Value = true;
                    // The first three sequence-of-events entries go into Description, separated by
                    // spaces.
                    mCommand.Parameters.Add(new SqlParameter("@Description", SqlDbType.VarChar)).Value = mSOE[0] + " " + mSOE[1] + " " + mSOE[2];
                    mCommand.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA";
                    mCommand.Parameters.Add(new SqlParameter("@Cited", SqlDbType.Bit)).Value = false;
                    mCommand.Parameters.Add(new SqlParameter("@PostAccidentDocumentation", SqlDbType.Bit)).Value = false;
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle2ID", SqlDbType.BigInt)).Value = 0;
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle2Desc", SqlDbType.VarChar)).Value = "";
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle3ID", SqlDbType.BigInt)).Value = 0;
                    mCommand.Parameters.Add(new SqlParameter("@Vehicle3Desc", SqlDbType.VarChar)).Value = "";
                    mCommand.Parameters.Add(new SqlParameter("@CrashTime", SqlDbType.VarChar)).Value = mTime;
                    mCommand.Parameters.Add(new SqlParameter("@CrashCounty", SqlDbType.VarChar)).Value = mCounty;
                    mCommand.Parameters.Add(new SqlParameter("@CrashLocation", SqlDbType.VarChar)).Value = mLocation;
                    mCommand.Parameters.Add(new SqlParameter("@DriverLicense", SqlDbType.VarChar)).Value = mDriverLicense;
                    mCommand.Parameters.Add(new SqlParameter("@DriverState", SqlDbType.VarChar)).Value = mDriverState;
                    mCommand.Parameters.Add(new SqlParameter("@DriverDOB", SqlDbType.VarChar)).Value = mDriverDOB;
                    mCommand.Parameters.Add(new SqlParameter("@FMCSAID", SqlDbType.VarChar)).Value = mID;
                    // The new Accident ID from scope_identity keys the notification.
                    mAccidentID = Convert.ToInt64(Math.Round(JR.GetValue(Conversions.ToString(mCommand.ExecuteScalar()))));
                    // Send Notification
                    if (!DisableEmail) SendEmailAccident(ref Connection, mAccidentID, Conversions.ToLong(mContractID));
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
            }
            finally
            {
                Connection.Close();
            }
        }

        /// <summary>
        /// Builds the accident notification from the stored Accident row on the caller's
        /// connection, with the same steps as the other two e-mail builders. It returns with no
        /// e-mail when there is no sender address, or when the row is missing or its column 1,
        /// CrashTime, is NULL.
        /// </summary>
        private static void SendEmailAccident(ref SqlConnection connection, long AccID, long ContractID)
        {
            // Accident data
            var Con = new SqlConnection(Logic.Database.ConnectionString);
            var Comm = new SqlCommand();
            string mEmailFrom;
            string mBodySubject;
            string mTEXT;
            var Comm1 = new SqlCommand("SELECT e.Address,c.emailFMCSAAccidentPostedSubject,emailFMCSAAccidentPostedBody\r\n             FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailFMCSAAccidentPostedFromId", connection);
            string inspData;
            var Comm2 = new SqlCommand("SELECT Accident.AccidentDate,Accident.CrashTime,Accident.CityState,Accident.CrashCounty,Accident.CrashLocation,Accident.CrashReportNo,Accident.HazMatRelease,Accident.Cited,Accident.DriverName,\r\nAccident.VehicleDesc,Accident.Vehicle2Desc,Accident.Vehicle3Desc,Accident.VehicleTowed,Accident.NumberInjured,Accident.NumberFatal,Customer.Name AS CustomerName\r\nFROM Accident LEFT JOIN ServiceContract ON Accident.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\nWHERE Accident.ID=@ID", connection);
            string emailTo;
            var Comm3 = new SqlCommand("SELECT Email FROM ClientStaff WHERE ContractID=@ContractID AND ISNULL(ENFMCSAAccident,0)=1 AND ISNULL(Email,'')<>''", connection);
            string emailBody;

            // FMCSA
            using (SqlDataReader mReadComp = Comm1.ExecuteReader())
            {
                if (!mReadComp.Read() || string.IsNullOrEmpty(Conversions.ToString(mReadComp[0])))
                {
                    return;
                }
                mEmailFrom = Conversions.ToString(mReadComp[0]);
                mBodySubject = Conversions.ToString(mReadComp[1]);
                mTEXT = Conversions.ToString(mReadComp[2]);
            }

            inspData = "";
            Comm2.Parameters.AddWithValue("ID", AccID);
            using (SqlDataReader mReadData = Comm2.ExecuteReader())
            {
                if (!mReadData.Read() || Information.IsDBNull(mReadData[1]))
                {
                    return;
                }
                // The block lists date, time, city and state under the State label, county,
                // location, report number, driver and vehicles 1 and 2, then after a blank line
                // the towed and hazmat flags as Yes or No and the injured and fatal counts.
                inspData = "Accident Date: " + Strings.Format(RuntimeHelpers.GetObjectValue(mReadData["AccidentDate"]), "MM/dd/yyyy") + "\r\n";
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Accident Time: ", mReadData["CrashTime"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("State: ", mReadData["CityState"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("County: ", mReadData["CrashCounty"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Location: ", mReadData["CrashLocation"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Report No: ", mReadData["CrashReportNo"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Driver Name: ", mReadData["DriverName"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Vehicle 1: ", mReadData["VehicleDesc"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Vehicle 2: ", mReadData["Vehicle2Desc"]), "\r\n")));
                inspData += "\r\n";
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Vehicle Towed: ", Interaction.IIf(Conversions.ToBoolean(mReadData["VehicleTowed"]), "Yes", "No")), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("HAZMAT: ", Interaction.IIf(Conversions.ToBoolean(mReadData["HazMatRelease"]), "Yes", "No")), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Injured: ", mReadData["NumberInjured"]), "\r\n")));
                inspData = Conversions.ToString(Operators.AddObject(inspData, Operators.ConcatenateObject(Operators.ConcatenateObject("Fatalities: ", mReadData["NumberFatal"]), "\r\n")));
                mBodySubject = mBodySubject.Replace("#CUSTOMERNAME#", Conversions.ToString(mReadData["CustomerName"]));
            }

            // Get Email Addresses
            emailTo = "";
            // Recipients are contract staff flagged for accident notices with a non-empty e-mail,
            // each address followed by a semicolon.
            Comm3.Parameters.AddWithValue("ContractID", ContractID);
            using (SqlDataReader mReadEmails = Comm3.ExecuteReader())
            {
                while (mReadEmails.Read())
                    emailTo = Conversions.ToString(Operators.AddObject(emailTo, Operators.ConcatenateObject(mReadEmails["Email"], ";")));
            }

            // Add the variables
            emailBody = mTEXT.Replace("#ACCIDENTDATA#", inspData);
            // Same e-mail fields and Create call as the other builders; the body token here is
            // #ACCIDENTDATA#.
            var mEmailClass = new Logic.AutomationServer_EmailsSent();
            mEmailClass.EmailTo = emailTo;
            mEmailClass.EmailSubject = mBodySubject;
            mEmailClass.EmailFrom = mEmailFrom;
            mEmailClass.EmailFromName = mEmailFrom;
            mEmailClass.EmailBody = emailBody;
            mEmailClass.KeepSubject = true;
            mEmailClass.Create(connection);
        }

        /// <summary>
        /// Runs a full pass on demand without touching TimerCount, so the next automatic pass still
        /// follows its own count; the UI thread is busy until the pass ends, then the grid reloads.
        /// </summary>
        private void btnDoProcess_Click(object sender, EventArgs e)
        {
            DoProcess();
            LoadGrid();
        }

        /// <summary>
        /// Disposing the form closes it, and through Dispose the timer is released with it.
        /// </summary>
        private void btnExit_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        /// <summary>
        /// Reloads the grid without running any step.
        /// </summary>
        private void btnRefresh_Click(object sender, EventArgs e)
        {
            LoadGrid();
        }

        /// <summary>
        /// Rebuilds the log grid from the newest 200 FMCSALog rows, newest first, resetting its six
        /// read-only, unsortable columns on every call. Any database error is discarded, which can
        /// leave the grid cleared or partly filled.
        /// </summary>
        private void LoadGrid()
        {
            var mCommand = new SqlCommand();
            SqlDataReader mRead;
            string mQuery;
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                mCommand.Connection = Connection;
                Connection.Open();
                // Rows are cleared before the columns are reset, so the grid never mixes rows from
                // an earlier load.
                dgLog.Rows.Clear();
                // Setting ColumnCount to 6 when six columns already exist keeps them, so the
                // header and style settings below simply apply again.
                dgLog.ColumnCount = 6;
                dgLog.AllowUserToDeleteRows = false;
                dgLog.AllowUserToOrderColumns = false;
                dgLog.AllowUserToAddRows = false;
                // --Set Columns Count
                // Header Setup
                dgLog.Columns[0].HeaderText = "ID";
                dgLog.Columns[0].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgLog.Columns[0].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                dgLog.Columns[0].ReadOnly = true;
                dgLog.Columns[1].HeaderText = "DOT";
                dgLog.Columns[1].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgLog.Columns[1].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                dgLog.Columns[1].ReadOnly = true;
                dgLog.Columns[2].HeaderText = "Process";
                dgLog.Columns[2].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgLog.Columns[2].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                dgLog.Columns[2].ReadOnly = true;
                dgLog.Columns[3].HeaderText = "Result";
                dgLog.Columns[3].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgLog.Columns[3].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                dgLog.Columns[3].ReadOnly = true;
                dgLog.Columns[4].HeaderText = "Date/Time";
                dgLog.Columns[4].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgLog.Columns[4].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                dgLog.Columns[4].ReadOnly = true;
                dgLog.Columns[5].HeaderText = "Execution Time";
                dgLog.Columns[5].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgLog.Columns[5].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                dgLog.Columns[5].ReadOnly = true;
                dgLog.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None;
                dgLog.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None;
                dgLog.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                // TOP 200 with ProcessDate descending shows the latest rows first; rows sharing a
                // ProcessDate have no set order.
                mQuery = "SELECT TOP 200 * FROM FMCSALog ORDER BY ProcessDate DESC";
                mCommand.CommandText = mQuery;
                mRead = mCommand.ExecuteReader();
                long mRowNum;
                while (mRead.Read())
                {
                    // Rows.Add returns the new row's index, which the cell assignments below use.
                    mRowNum = dgLog.Rows.Add();
                    dgLog.Rows[(int)mRowNum].Cells[0].Value = RuntimeHelpers.GetObjectValue(mRead["ID"]);
                    dgLog.Rows[(int)mRowNum].Cells[1].Value = RuntimeHelpers.GetObjectValue(mRead["DOTNumber"]);
                    dgLog.Rows[(int)mRowNum].Cells[2].Value = RuntimeHelpers.GetObjectValue(mRead["Process"]);
                    dgLog.Rows[(int)mRowNum].Cells[3].Value = RuntimeHelpers.GetObjectValue(mRead["Result"]);
                    dgLog.Rows[(int)mRowNum].Cells[4].Value = RuntimeHelpers.GetObjectValue(mRead["ProcessDate"]);
                    dgLog.Rows[(int)mRowNum].Cells[5].Value = RuntimeHelpers.GetObjectValue(mRead["ExecutionTime"]);
                }

                // Columns are sized to their content first, then Result is fixed at 300 pixels so
                // long script error text stays within that width.
                dgLog.AutoResizeColumns();
                dgLog.Columns[3].Width = 300;
                mRead.Close();
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
            }
            finally
            {
                Connection.Close();
            }
        }

        /// <summary>
        /// Re-runs only the parse and save step on files already in the downloads folder, with no
        /// scripts, for every contract with FMCSAAutoEnabled set, whatever its status or
        /// credentials. Each contract gets a Process XML Data log row, and an exception ends the
        /// loop with a Process Error row; no Begin or End row is written.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            var mCommand = new SqlCommand();
            SqlDataReader mRead;
            var Connection = new SqlConnection(Logic.Database.ConnectionString);
            string mResult;
            string mProcessSuccess;
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                Connection.Open();
                mCommand.Connection = Connection;

                mCommand.CommandText = "SELECT Customer.Name, ServiceContract.ID,Customer.DOTNumber,ServiceContract.FMCSAStartDate FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ISNULL(ServiceContract.FMCSAAutoEnabled,0)=1 ORDER BY Customer.Name,ServiceContract.ID";
                mRead = mCommand.ExecuteReader();

                while (mRead.Read())
                {
                    // Only a non-empty DOT number is required here, whereas DoProcess also needs a
                    // user name and password.
                    if (Operators.ConditionalCompareObjectNotEqual(mRead["DOTNumber"], "", false))
                    {
                        var mTime = DateAndTime.Now;
                        mResult = "";
                        mResult = ProcessFMCSAXML(Conversions.ToString(mRead["DOTNumber"]), Conversions.ToLong(mRead["ID"]), Conversions.ToDate(mRead["FMCSAStartDate"]));
                        LogData(Conversions.ToString(mRead["ID"]), Conversions.ToString(mRead["DOTNumber"]), "Process XML Data", mResult, DateAndTime.DateDiff(DateInterval.Second, mTime, DateAndTime.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                    }
                }

                mRead.Close();
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                LogData("", "", "Process Error", ex.Message, 0L);
            }
            finally
            {
                Connection.Close();
            }
        }

        /// <summary>
        /// Parses the downloaded files for one fixed DOT number into contract 1 with a fixed start
        /// date, and the result is not logged. There is no try block, so an exception from
        /// ProcessFMCSAXML propagates out of the click handler.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            string mResult;
            string mContractID = "1";
            string mDOT = "2166864";
            mResult = "";
            mResult = ProcessFMCSAXML(mDOT, Conversions.ToLong(mContractID), Conversions.ToDate("1/1/2022"));
        }

        /// <summary>
        /// Left empty: turning Auto Process off or on still takes effect, because tmrAuto_Tick
        /// reads Checked on every tick.
        /// </summary>
        private void chkAuto_CheckedChanged(object sender, EventArgs e)
        {
        }
    }
}
