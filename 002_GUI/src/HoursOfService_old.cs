/*
 * Shows the drivers of one contract in a grid beside a LogBook calendar and lets the user record a
 * per-day status for a driver: a good flag, ten error flags and a location. _LoadSchedule fills
 * both views, and row N of gvDrivers is row N of the schedule, so clicks and scrolling in one view
 * are mirrored onto the other by row index. Clicking a schedule cell copies that day's flags into
 * the Status box; btnUpdate writes the box back to DriverLogBook and then into the schedule.
 * btnPrintErrors captures a screenshot into memoryImage, which printer_PrintPage then draws.
 * btnPrint hands the start and end dates to a report queue instead.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;

namespace GUI
{
    public partial class HoursOfService_old
    {
        /// <summary>
        /// The Load handler is subscribed before InitializeComponent, but it only runs when the
        /// form loads, so the order makes no difference here.
        /// </summary>
        public HoursOfService_old()
        {
            Load += HoursOfService_Load;
            InitializeComponent();
            // Button images are assigned after InitializeComponent because that is where
            // btnPrevious and btnNext are created.
            btnPrevious.Image = My.Resources.Resources.go_previous;
            btnNext.Image = My.Resources.Resources.go_next;
        }

        private void HoursOfService_Load(object sender, EventArgs e)
        {
            // Design Mode Check
            if (DesignMode | LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;

            // Get the error list
            var errorsList = Logic.HOSError.List();
            // Error labels come from Logic.HOSError.List() by position: entry 0 labels chkError1
            // and entry 9 labels chkError10. The same order must match the Error1..Error10 columns
            // saved by btnUpdate_Click.
            chkError1.Text = errorsList.ElementAtOrDefault(0).Value;
            chkError2.Text = errorsList.ElementAtOrDefault(1).Value;
            chkError3.Text = errorsList.ElementAtOrDefault(2).Value;
            chkError4.Text = errorsList.ElementAtOrDefault(3).Value;
            chkError5.Text = errorsList.ElementAtOrDefault(4).Value;
            chkError6.Text = errorsList.ElementAtOrDefault(5).Value;
            chkError7.Text = errorsList.ElementAtOrDefault(6).Value;
            chkError8.Text = errorsList.ElementAtOrDefault(7).Value;
            chkError9.Text = errorsList.ElementAtOrDefault(8).Value;
            chkError10.Text = errorsList.ElementAtOrDefault(9).Value;

            // Set the check box state and trigger update
            chkActiveContracts.Checked = true;

            // Set the current month
            dtJump.Value = DateTime.Today;

            // Default reporting values
            dtStart.Value = DateTime.Today;
            // Nothing here loads the schedule; the grid stays empty until Go, Next or Previous is
            // clicked.
            dtEnd.Value = DateTime.Today;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // The form has no FormClosing logic in this code, so unsaved checkbox changes are
            // dropped on exit.
            Close();
        }

        private void btnGo_Click(object sender, EventArgs e)
        {
            // Update the schedule
            try
            {
                // Any failure while loading, such as a database error or a contract that cannot be
                // resolved, goes to HandleException instead of escaping the event handler.
                _LoadSchedule(dtJump.Value);
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading schedule", ex);
            }
        }

        private void btnMax_Click(object sender, EventArgs e)
        {
            // The window is set back to Normal first, because Top, Left, Width and Height have no
            // visible effect while it is maximized. Parent must be non-null, since the size is
            // taken from the parent's client area.
            WindowState = FormWindowState.Normal;
            Top = 0;
            Left = 0;
            Width = Parent.ClientSize.Width;
            Height = Parent.ClientSize.Height;
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            // Up the month
            try
            {
                // The month is always derived from the picker's current value, one month ahead of
                // it.
                _LoadSchedule(dtJump.Value.AddMonths(1));
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading schedule", ex);
            }
        }

        private void btnPrevious_Click(object sender, EventArgs e)
        {
            // Down the month
            try
            {
                // Mirror of btnNext_Click: the schedule is built around the month before the
                // picker's date.
                _LoadSchedule(dtJump.Value.AddMonths(-1));
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading schedule", ex);
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // The HOS text is built from the same start date, end date and contract that are
            // passed to the report, so all of them must be set before clicking.
            string HOS = Logic.HOSError.GetHOS(dtStart.Value, dtEnd.Value, ddlContract.SelectedId());

            // The report queue is configured through setters, runs ProcessReport, and is then
            // shown as a child of the main MDI form.
            var _with2 = new ReportProcessQueue();
            _with2.SetReport_Name("HOSReport");
            _with2.SetReport_Setup(JR.CAMSReportingSetup);
            // Dates are passed as strings converted by the VB runtime, so their text form follows
            // the current culture.
            _with2.SetReport_StartDate(Conversions.ToString(dtStart.Value));
            _with2.SetReport_EndDate(Conversions.ToString(dtEnd.Value));
            _with2.SetReport_ExtraParams(new Dictionary<string, object> { { "HOS", HOS } });
            _with2.SetReport_Preview(true);
            _with2.SetReport_ReturnObjectType(Logic.ReportProcessorReturnObject.ReportDocument);
            _with2.ProcessReport();
            _with2.MdiParent = My.MyProject.Forms.MDI;
            _with2.Show();
        }

        /// <summary>
        /// Prints the grid by moving the split container onto a temporary form sized to fit it,
        /// copying that area of the screen into memoryImage, and moving the container back. The
        /// print preview then renders memoryImage through printer_PrintPage.
        /// </summary>
        private void btnPrintErrors_Click(object sender, EventArgs e)
        {
            // Create a background form
            try
            {
                using (var print = new Form())
                {
                    // Cache the main
                    var oldBounds = new Rectangle(container.Location, container.Size);
                    // The splitter distance is cached separately because resizing the container
                    // can shift it. It is reapplied after every Size change.
                    int oldSplitter = container.SplitterDistance;

                    // Calculate border and title height
                    double borderWidth = (print.Width - print.ClientSize.Width) / 2d;
                    // Worked example: if the outer width is 300 and the client width 284,
                    // borderWidth is 8. If the outer height is 300 and the client height 261,
                    // titleHeight is 300 - 261 - 8 = 31.
                    double titleHeight = print.Height - print.ClientSize.Height - borderWidth;

                    // Move the main control onto the form
                    print.Parent = null;
                    // The width is derived from the left panel, the splitter, a fixed number of
                    // schedule cells, 12 pixels of padding (6 on each side), extra border
                    // allowance and a scrollbar. The height is computed the same way from schedule
                    // rows.
                    print.Width = (int)Math.Round(oldSplitter + container.SplitterWidth + schedule.GridSize.Width * 41 + 12 +
                                                  borderWidth * 4d + SystemInformation.VerticalScrollBarWidth);
                    print.Height = (int)Math.Round((schedule.GridSize.Height * 22) + 66 + 12 + titleHeight + borderWidth * 4d + SystemInformation.HorizontalScrollBarHeight);
                    // Adding the container to the temporary form removes it from this form,
                    // because a control can have only one parent.
                    print.Controls.Add(container);
                    container.Location = new Point(6, 6);
                    // The 12 subtracted matches the 6-pixel offset on each side.
                    container.Size = new System.Drawing.Size(print.ClientSize.Width - 12, print.ClientSize.Height - 12);
                    container.SplitterDistance = oldSplitter;

                    // Show the form but leave it off screen
                    print.Show();
                    print.Focus();
                    print.Refresh();
                    // CopyFromScreen reads whatever pixels are on the screen, so the temporary
                    // form must be shown and fully painted first. The short sleep gives it time to
                    // paint.
                    Thread.Sleep(250);

                    // Capture the print screen
                    memoryImage?.Dispose();
                    // The previous capture is disposed before being replaced. The new bitmap takes
                    // this form's Graphics so it uses the same screen resolution.
                    using (Graphics memoryGraphics = CreateGraphics())
                        memoryImage = new Bitmap(print.Width, print.Height, memoryGraphics);
                    // The copy starts at the client origin (window position plus border and title
                    // bar) and covers the client area only.
                    using (Graphics mg = Graphics.FromImage(memoryImage))
                    mg.CopyFromScreen((int)Math.Round(print.Location.X + borderWidth), (int)Math.Round(print.Location.Y + titleHeight),
                                      0, 0, new Size((int)Math.Round(print.Width - borderWidth * 2d), (int)Math.Round(print.Height - borderWidth * 2d - titleHeight)));

                    // Move the main control back onto the main form
                    Controls.Add(container);
                    // Location and size are restored from the cached bounds, and the splitter
                    // distance again afterwards, because the resize can move it.
                    container.Location = oldBounds.Location;
                    container.Size = oldBounds.Size;
                    container.SplitterDistance = oldSplitter;
                }

                // Setup the printer
                printerDocument.DefaultPageSettings.Margins = new System.Drawing.Printing.Margins(25, 25, 25, 25);
                // Landscape with 25-unit margins; printer_PrintPage scales the capture to fit that
                // margin width.
                printerDocument.DefaultPageSettings.Landscape = true;

                // Preview the print
                printerPreview.ShowDialog(My.MyProject.Forms.MDI);
            }
            catch (Exception ex)
            {
                // Closing the whole form after a print failure is meant to stop the user from
                // working on with a container that may not have been moved back.
                this.HandleException("Error printing grid.", ex);
                Close();
            }
        }

        /// <summary>
        /// Saves the Status box for the selected grid row on the schedule's selected date. A
        /// contract must have been loaded first, or there is no current row.
        /// </summary>
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            // Exit if nothing is selected
            if (gvDrivers.CurrentRow is null)
                return;

            // Get the new data
            try
            {
                // The snapshot is taken before the database call, so the same values go to the
                // table and to schedule.SetCurrentData.
                var data = new LogBook.TCellData
                           {
                               Good = chkGood.Checked,
                               Error1 = chkError1.Checked,
                               Error2 = chkError2.Checked,
                               Error3 = chkError3.Checked,
                               Error4 = chkError4.Checked,
                               Error5 = chkError5.Checked,
                               Error6 = chkError6.Checked,
                               Error7 = chkError7.Checked,
                               Error8 = chkError8.Checked,
                               Error9 = chkError9.Checked,
                               Error10 = chkError10.Checked,
                               Location = txtLocation.Text
                           };

                // Update the database
                using (var conn = new SqlConnection(Logic.Database.ConnectionString))
                {
                    conn.Open();
                    var tran = conn.BeginTransaction();
                    // Delete then insert replaces any existing row for this driver and day, so a
                    // driver has at most one entry per date. Both statements run in one
                    // transaction, so a failed insert leaves the existing row in place.
                    string @sql = @"
                    DELETE FROM DriverLogBook WHERE DriverID=@driverId AND LogDate=@logDate;
                    INSERT INTO DriverLogBook (DriverID, LogDate, EnteredDate, EnteredBy, Good, Error1, Error2, Error3, Error4, Error5, Error6, Error7, Error8, Error9, Error10, Location)
                    VALUES (@driverId, @logDate, GETDATE(), @enteredBy, @good, @error1, @error2, @error3, @error4, @error5, @error6, @error7, @error8, @error9, @error10, @location);";
                    var insert = new SqlCommand(@sql, conn, tran);
                    var _with5 = insert.Parameters;
                    // The first grid cell holds the driver ID loaded by _LoadSchedule; the date
                    // comes from the cell last clicked in the schedule.
                    _with5.AddWithValue("enteredBy", Logic.User.current.username);
                    _with5.AddWithValue("driverId", Conversions.ToInteger(gvDrivers.CurrentRow.Cells[0].Value));
                    _with5.AddWithValue("logDate", schedule.SelectedDate);
                    _with5.AddWithValue("good", data.Good);
                    _with5.AddWithValue("error1", data.Error1);
                    _with5.AddWithValue("error2", data.Error2);
                    _with5.AddWithValue("error3", data.Error3);
                    _with5.AddWithValue("error4", data.Error4);
                    _with5.AddWithValue("error5", data.Error5);
                    _with5.AddWithValue("error6", data.Error6);
                    _with5.AddWithValue("error7", data.Error7);
                    _with5.AddWithValue("error8", data.Error8);
                    _with5.AddWithValue("error9", data.Error9);
                    _with5.AddWithValue("error10", data.Error10);
                    _with5.AddWithValue("location", data.Location);
                    insert.ExecuteNonQuery();
                    // If ExecuteNonQuery throws, Commit is skipped; the connection is then
                    // disposed with the transaction still open, which rolls the transaction back.
                    tran.Commit();
                }

                // Update the data
                schedule.SetCurrentData(data);
            }
            catch (Exception ex)
            {
                // When saving fails, the schedule keeps its old cell data, because SetCurrentData
                // is only reached after a successful commit.
                this.HandleException("Error updating status.", ex);
            }
        }

        /// <summary>
        /// Rebuilds the contract list each time the box is toggled, with either active or all
        /// contracts. Any current selection is lost when the items are cleared.
        /// </summary>
        private void chkActiveContracts_CheckedChanged(object sender, EventArgs e)
        {
            ddlContract.Items.Clear();
            var contracts = chkActiveContracts.Checked ? Logic.ServiceContract.ListActive() : Logic.ServiceContract.ListAll();
            // Each item is built from the entry's Value and Key; SelectedId() is later used as the
            // contractId query parameter.
            ddlContract.Items.AddRange(contracts.Select(contract => new ListItem(contract.Value, contract.Key)).ToArray());
        }

        // Uncheck the good checkbox if there is an error checked
        private void chkError_CheckedChanged(object sender, EventArgs e)
        {
            // Unchecking an error never re-checks Good, so all boxes can end up unchecked.
            if (((CheckBox)(sender)).Checked)
                chkGood.Checked = false;
        }

        /// <summary>
        /// Checking Good clears every error box. Those changes raise chkError_CheckedChanged only
        /// with Checked false, so they cannot uncheck Good again.
        /// </summary>
        private void chkGood_CheckedChanged(object sender, EventArgs e)
        {
            if (chkGood.Checked)
            {
                chkError1.Checked = false;
                chkError2.Checked = false;
                chkError3.Checked = false;
                chkError4.Checked = false;
                chkError5.Checked = false;
                chkError6.Checked = false;
                chkError7.Checked = false;
                chkError8.Checked = false;
                chkError9.Checked = false;
                chkError10.Checked = false;
            }
        }

        // Manage the scrolling for the grid views
        private void gvDrivers_Scroll(object sender, ScrollEventArgs e)
        {
            // The driver grid has its own scrollbars turned off, so this only forwards vertical
            // positions that it reports.
            if (e.ScrollOrientation == ScrollOrientation.VerticalScroll)
                schedule.ScrollY(e.NewValue);
        }

        // Display to screen
        private void printer_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
        {
            // Determine scaling factor
            double canvas = e.MarginBounds.Width / (double)memoryImage.Width;
            // The image is scaled to fit the margin width while keeping its aspect ratio. For
            // example, on a landscape letter page the margin width is 1100 - 50 = 1050; a
            // 1000-pixel-wide capture gives a factor of 1.05, so a 600-pixel height prints as 630.
            e.Graphics.DrawImage(memoryImage, e.MarginBounds.X, e.MarginBounds.Y, e.MarginBounds.Width, (int)Math.Round(memoryImage.Height * canvas));
        }

        // Setup the status box for the click cell
        private void schedule_CellClicked(int offsetY, LogBook.TCellData data)
        {
            // Good is set before the error boxes. If stored data had Good and an error both true,
            // checking the error afterwards clears Good, so the box ends up showing the error.
            chkGood.Checked = data.Good;
            chkError1.Checked = data.Error1;
            chkError2.Checked = data.Error2;
            chkError3.Checked = data.Error3;
            chkError4.Checked = data.Error4;
            chkError5.Checked = data.Error5;
            chkError6.Checked = data.Error6;
            chkError7.Checked = data.Error7;
            chkError8.Checked = data.Error8;
            chkError9.Checked = data.Error9;
            chkError10.Checked = data.Error10;
            txtLocation.Text = data.Location;

            // Ensure that there is focus on the selected driver
            var colIndex = gvDrivers.CurrentCell is null ? 0 : gvDrivers.CurrentCell.ColumnIndex;
            gvDrivers.CurrentCell = gvDrivers.Rows[offsetY].Cells[colIndex];
        }

        private void schedule_VerticalScroll(int position)
        {
            // Reverse of gvDrivers_Scroll: the schedule's position is applied as the grid's first
            // visible row.
            gvDrivers.FirstDisplayedScrollingRowIndex = position;
        }

        /// <summary>
        /// Rebuilds both views for a window that ends on the last day of centerDate's month. Both
        /// views are cleared first, so a failed query leaves them empty or partly filled.
        /// </summary>
        private void _LoadSchedule(DateTime centerDate)
        {
            // Clear existing data from the table
            gvDrivers.Rows.Clear();
            schedule.Clear();

            // Load the header driver data
            LogBook.TDimensions dimensions;
            using (var conn = new SqlConnection(Logic.Database.ConnectionString))
            {
                conn.Open();
                // Only a fixed filter string is spliced into the SQL; the contract ID itself stays
                // a parameter. Rows are sorted by name, and that order becomes the schedule's row
                // order.
                string sql = $@"
                SELECT FirstName, MiddleName, LastName, Suffix, ID, Terminated, Suspended, HireDate, TermDate, 
                    ISNULL(HOSRequired, 0) AS HOSRequired, ISNULL(LogRequired,0) AS LogRequired
                FROM Driver WHERE ContractId=@contractId{(chkActiveDrivers.Checked ? " AND Suspended=0 AND Terminated=0" : "")} ORDER BY LastName, FirstName, MiddleName, Suffix, ID";
                var select = new SqlCommand(sql, conn);
                select.Parameters.AddWithValue("contractId", ddlContract.SelectedId());
                var reader = select.ExecuteReader();
                while (reader.Read())
                {
                    string title = Conversions.ToString(reader["LastName"] + ", " + reader["FirstName"] + " " + reader["MiddleName"] + " " + reader["Suffix"]);
                    bool hos = Conversions.ToBoolean(reader["HOSRequired"]), log = Conversions.ToBoolean(reader["LogRequired"]);
                    // The status column maps the two flags: both set gives "Both", log only gives
                    // "Time", HOS only gives "Logs", and neither gives "Exempt". The termination
                    // date is appended only for terminated drivers.
                    gvDrivers.Rows.Add(reader["ID"], title + (Logic.Conversion.ToBoolean(reader["Terminated"]) ? " (Terminated)" : (Conversions.ToBoolean(reader["Suspended"]) ? " (Suspended)" : "")), reader["HireDate"] + " - " + (Logic.Conversion.ToBoolean(reader["Terminated"]) ? reader["TermDate"] : ""), (hos && log ? "Both" : log ? "Time" : hos ? "Logs" : "Exempt"));
                }
            }

            // Setup the grid view
            dimensions = new LogBook.TDimensions();
            dimensions.DriverCount = gvDrivers.Rows.Count;
            var startDate = new DateTime(centerDate.Year, centerDate.Month, 1);
            startDate = startDate.AddMonths(1);
            // The start is the first of the next month minus 32 days. For a 31-day month that is
            // the last day of the previous month; for a 30-day month it is two days before the
            // first; for a 28-day February it is four days before.
            dimensions.StartDate = startDate.AddDays(-32.0d);
            startDate = new DateTime(centerDate.Year, centerDate.Month, 1);
            startDate = startDate.AddMonths(1);
            // The end is the first of the next month minus one day, which is the last day of
            // centerDate's month.
            dimensions.EndDate = startDate.AddDays(-1.0d);
            schedule.Dimensions = dimensions;

            // Load the schedule
            using (var conn = new SqlConnection(Logic.Database.ConnectionString))
            {
                conn.Open();
                string sql = "SELECT * FROM DriverLogBook WHERE DriverID=@driverId AND LogDate >= @dateStart AND LogDate <= @dateEnd ORDER BY LogDate";
                var select = new SqlCommand(sql, conn);
                select.Parameters.AddWithValue("driverId", 0);
                select.Parameters.AddWithValue("dateStart", dimensions.StartDate);
                select.Parameters.AddWithValue("dateEnd", dimensions.EndDate);
                // One command is reused for every driver: only the driverId value changes per row,
                // while the date range stays fixed.
                int count = gvDrivers.RowCount - 1;
                for (int row = 0, loopTo = count; row <= loopTo; row++)
                {
                    DataGridViewRow driverRow = gvDrivers.Rows[row];
                    // The ID is read from the grid row, so schedule row index row receives that
                    // same driver's entries.
                    select.Parameters["driverId"].Value = driverRow.Cells["colId"].Value;
                    var reader = select.ExecuteReader();
                    while (reader.Read())
                        schedule[Conversions.ToDate(reader["LogDate"]), row] = new LogBook.TCellData
                                                                               {
                                                                                   Good = Conversions.ToBoolean(reader["Good"]),
                                                                                   Error1 = Conversions.ToBoolean(reader["Error1"]),
                                                                                   Error2 = Conversions.ToBoolean(reader["Error2"]),
                                                                                   Error3 = Conversions.ToBoolean(reader["Error3"]),
                                                                                   Error4 = Conversions.ToBoolean(reader["Error4"]),
                                                                                   Error5 = Conversions.ToBoolean(reader["Error5"]),
                                                                                   Error6 = Conversions.ToBoolean(reader["Error6"]),
                                                                                   Error7 = Conversions.ToBoolean(reader["Error7"]),
                                                                                   Error8 = Conversions.ToBoolean(reader["Error8"]),
                                                                                   Error9 = Conversions.ToBoolean(reader["Error9"]),
                                                                                   Error10 = Conversions.ToBoolean(reader["Error10"]),
                                                                                   Location = Logic.Conversion.ToString(reader["Location"])
                                                                               };

                    // Each reader is closed before the next ExecuteReader because the connection
                    // allows only one open reader at a time.
                    reader.Close();
                }
            }
        }

        /// <summary>
        /// btnPrintErrors_Click temporarily moves this container to another form, so code must not
        /// rely on it always being a child of this form.
        /// </summary>
        internal SplitContainer container;
        internal System.Drawing.Printing.PrintDocument printerDocument;
        internal PrintPreviewDialog printerPreview;

        /// <summary>
        /// Holds one row per gvDrivers row. It is indexed by date and row index in _LoadSchedule,
        /// and it reports clicks and scrolling back to this form.
        /// </summary>
        internal LogBook schedule;
        internal DataGridViewTextBoxColumn colId;
        internal DataGridViewTextBoxColumn colDriver;
        internal DataGridViewTextBoxColumn colHireTerm;
        internal DataGridViewTextBoxColumn colHOS;
    }
}
