/*
 * Shows a 31-day grid of driver logbook entries for one service contract. The user can mark
 * selected day cells as good, flag up to ten errors and set a location, and can print either a
 * screen capture of the grid or a report over a chosen date range. Every cell carries an
 * ExtendedCellProperties tag with two roles: merge information for header cells, which
 * gvSchedule_CellPainting draws as merged blocks, and the stored logbook values for day cells.
 * Changing the contract, the month or the active-drivers filter goes through _ReloadGridview. It
 * clears the rows, rebuilds the headers (which sets StartDate), loads the driver rows and their
 * entries, and then resizes the columns, in that order. Selecting cells fills Selecteds and the
 * status boxes through _LoadStatuses, and btnUpdate_Click writes those boxes back to the database
 * and reloads the grid.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using static GUI.DataGridViewExtensions;
using static GUI.ComboBoxExtensions;
using Logic;
using Conversion = Logic.Conversion;
using System.Runtime.CompilerServices;
using System.Threading;

namespace GUI
{
    
    public partial class HoursOfService : System.Windows.Forms.Form
    {
        /// <summary>
        /// Tag object for grid cells. For header cells, the first cell of a merged group holds the
        /// positive span in ColSpan, and each later cell holds its negative offset back to that
        /// first cell, e.g. -2 two columns to its right. For day cells in driver rows, it holds the
        /// driver, the date and the flags of one DriverLogBook row.
        /// </summary>
        private class ExtendedCellProperties
        {
            public bool IsHeader { get; set; } = false;
            public int ColSpan { get; set; } = 1;
            public int DriverId { get; set; }
            public DateTime EntryDate { get; set; }
            public bool Good { get; set; }
            public bool Error1 { get; set; }
            public bool Error2 { get; set; }
            public bool Error3 { get; set; }
            public bool Error4 { get; set; }
            public bool Error5 { get; set; }
            public bool Error6 { get; set; }
            public bool Error7 { get; set; }
            public bool Error8 { get; set; }
            public bool Error9 { get; set; }
            public bool Error10 { get; set; }
            public string Location { get; set; }
        }

        /// <summary>
        /// Entries behind the currently selected day cells, set by _LoadStatuses and written by
        /// btnUpdate_Click. For cells that already have an entry, these are the same objects stored
        /// in the cell tags.
        /// </summary>
        private List<ExtendedCellProperties> Selecteds;
        /// <summary>
        /// Screen capture of the whole grid, made by btnPrintErrors_Click and drawn by
        /// printer_PrintPage. The old bitmap is disposed before each new capture.
        /// </summary>
        private Bitmap memoryImage;
        /// <summary>
        /// Date of the first day column (index 3), set to 30 days before the month end, so columns
        /// 3 to 33 cover 31 consecutive days. Data loading and selection convert between dates and
        /// columns with it.
        /// </summary>
        private DateTime StartDate;

        public HoursOfService()
        {
            // Load only sets the error captions; Shown builds the first grid once the form is
            // visible.
            Load += (sender, e) => Me_Load();
            Shown += (sender, e) => Me_Shown();

            // This call is required by the designer.
            InitializeComponent();

            // Add any initialization after the InitializeComponent() call.
            btnPrevious.Image = global::GUI.My.Resources.Resources.go_previous;
            btnNext.Image = global::GUI.My.Resources.Resources.go_next;
        }

        private void Me_Load()
        {
            // Skips database and logic calls when the form is opened in the designer.
            if (DesignMode || LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;
            // Load the checkbox labels.
            var major_errors = Logic.HOSError.List();
            // The ten boxes take their captions by position in the HOSError list, so the first
            // item labels chkError1, whose state is saved to the Error1 column.
            chkError1.Text = major_errors.ElementAtOrDefault(0).Value;
            chkError2.Text = major_errors.ElementAtOrDefault(1).Value;
            chkError3.Text = major_errors.ElementAtOrDefault(2).Value;
            chkError4.Text = major_errors.ElementAtOrDefault(3).Value;
            chkError5.Text = major_errors.ElementAtOrDefault(4).Value;
            chkError6.Text = major_errors.ElementAtOrDefault(5).Value;
            chkError7.Text = major_errors.ElementAtOrDefault(6).Value;
            chkError8.Text = major_errors.ElementAtOrDefault(7).Value;
            chkError9.Text = major_errors.ElementAtOrDefault(8).Value;
            chkError10.Text = major_errors.ElementAtOrDefault(9).Value;
        }

        private void Me_Shown()
        {
            if (DesignMode || LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;
            // Last day of the current month, found as the first of the month plus one month minus
            // one day; e.g. any day in April gives 1 April, then 1 May, then 30 April.
            var endDate = new DateTime(DateAndTime.Today.Year, DateAndTime.Today.Month, 1).AddMonths(1).AddDays(-1);
            // Headers must exist before _AutoResizeColumns, which reads the tag of row 0, column 3
            // that only the header build sets.
            _AddLogbookHeaders(endDate);
            _AutoResizeColumns();
            // Ticking this box fills the contract list through its handler. Setting dtCurrent
            // afterwards raises ValueChanged when the value differs, which reloads the grid for
            // that month.
            chkActiveContracts.Checked = true;
            dtCurrent.Value = new DateTime(DateAndTime.Today.Year, DateAndTime.Today.Month, 1);
            dtReportStart.Value = DateAndTime.Today;
            dtReportEnd.Value = DateAndTime.Today;
        }

        private void btnExit_Click()
        {
            Close();
        }

        private void btnMax_Click()
        {
            // Normal state is set first, since a maximized or minimized form does not show
            // explicit bounds until restored. The size is taken from Parent, so the form must have
            // one.
            WindowState = FormWindowState.Normal;
            Top = 0;
            Left = 0;
            Width = Parent.ClientSize.Width;
            Height = Parent.ClientSize.Height;
        }

        private void btnNext_Click()
        {
            // The ValueChanged handler then reloads the grid. AddMonths clamps the day to the
            // target month, and Shown starts the value on day 1, so stepping keeps day 1.
            dtCurrent.Value = dtCurrent.Value.AddMonths(1);
        }

        private void btnPrevious_Click()
        {
            dtCurrent.Value = dtCurrent.Value.AddMonths(-1);
        }

        private void chkActiveContracts_CheckedChanged()
        {
            ddlContract.Items.Clear();
            // Items pair the contract name with its id, which _ReloadGridview reads back through
            // SelectedId.
            var contracts = chkActiveContracts.Checked ? ServiceContract.ListActive() : ServiceContract.ListAll();
            ddlContract.Items.AddRange(contracts.Select((contract) => new ListItem(contract.Value, contract.Key)).ToArray());
        }

        private void chkActiveDrivers_CheckedChanged()
        {
            // InitializeComponent sets this box to checked after this handler is attached. This
            // guard keeps that first change from reloading before the form has a window.
            if (!IsHandleCreated)
                return;
            try
            {
                _ReloadGridview();
            }
            catch (Exception ex)
            {
                // As in the contract and month handlers, a load failure is reported and the form
                // is closed.
                this.HandleException("Unable to load logbook data.", ex);
                Close();
            }
        }

        private void btnUpdate_Click()
        {
            // All selected entries are saved in one transaction. Each is deleted and reinserted
            // for its driver and date, so a cell with no stored row gets one and an existing row
            // is replaced. If any statement throws, the transaction is disposed uncommitted and
            // nothing is saved.
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                using (var trans = conn.BeginTransaction())
                {
                    var cmd = new SqlCommand(@"DELETE FROM DriverLogBook WHERE DriverID=@driverId AND LogDate=@logDate;
                    INSERT INTO DriverLogBook (DriverID, LogDate, EnteredDate, EnteredBy, Good, Error1, Error2, Error3, Error4, Error5, Error6, Error7, Error8, Error9, Error10, Location)
                    VALUES (@driverId, @logDate, GETDATE(), @enteredBy, @good, @error1, @error2, @error3, @error4, @error5, @error6, @error7, @error8, @error9, @error10, @location);", conn, trans);
                    // One command serves every entry. enteredBy is fixed for the batch, and the
                    // other typed parameters are filled per entry inside the loop.
                    var p = cmd.Parameters;
                    p.AddWithValue("enteredBy", Logic.User.current.username);
                    p.Add("driverId", SqlDbType.BigInt);
                    p.Add("logDate", SqlDbType.Date);
                    p.Add("good", SqlDbType.Bit);
                    p.Add("error1", SqlDbType.Bit);
                    p.Add("error2", SqlDbType.Bit);
                    p.Add("error3", SqlDbType.Bit);
                    p.Add("error4", SqlDbType.Bit);
                    p.Add("error5", SqlDbType.Bit);
                    p.Add("error6", SqlDbType.Bit);
                    p.Add("error7", SqlDbType.Bit);
                    p.Add("error8", SqlDbType.Bit);
                    p.Add("error9", SqlDbType.Bit);
                    p.Add("error10", SqlDbType.Bit);
                    p.Add("location", SqlDbType.VarChar);
                    foreach (var props in Selecteds)
                    {
                        // An Indeterminate box means the selected entries disagreed and the user
                        // left it alone, so each entry keeps its own flag; a checked or unchecked
                        // box overwrites that flag on all of them. E.g. if only one of three cells
                        // had Error2, the Error2 box stays Indeterminate and only that cell keeps
                        // Error2.
                        if (chkAllGood.CheckState != CheckState.Indeterminate)
                            props.Good = chkAllGood.Checked;
                        if (chkError1.CheckState != CheckState.Indeterminate)
                            props.Error1 = chkError1.Checked;
                        if (chkError2.CheckState != CheckState.Indeterminate)
                            props.Error2 = chkError2.Checked;
                        if (chkError3.CheckState != CheckState.Indeterminate)
                            props.Error3 = chkError3.Checked;
                        if (chkError4.CheckState != CheckState.Indeterminate)
                            props.Error4 = chkError4.Checked;
                        if (chkError5.CheckState != CheckState.Indeterminate)
                            props.Error5 = chkError5.Checked;
                        if (chkError6.CheckState != CheckState.Indeterminate)
                            props.Error6 = chkError6.Checked;
                        if (chkError7.CheckState != CheckState.Indeterminate)
                            props.Error7 = chkError7.Checked;
                        if (chkError8.CheckState != CheckState.Indeterminate)
                            props.Error8 = chkError8.Checked;
                        if (chkError9.CheckState != CheckState.Indeterminate)
                            props.Error9 = chkError9.Checked;
                        if (chkError10.CheckState != CheckState.Indeterminate)
                            props.Error10 = chkError10.Checked;
                        // Location is always overwritten, including with an empty text when
                        // lblDifferent reported mixed values.
                        props.Location = txtLocation.Text;
                        cmd.Parameters["good"].Value = props.Good;
                        cmd.Parameters["error1"].Value = props.Error1;
                        cmd.Parameters["error2"].Value = props.Error2;
                        cmd.Parameters["error3"].Value = props.Error3;
                        cmd.Parameters["error4"].Value = props.Error4;
                        cmd.Parameters["error5"].Value = props.Error5;
                        cmd.Parameters["error6"].Value = props.Error6;
                        cmd.Parameters["error7"].Value = props.Error7;
                        cmd.Parameters["error8"].Value = props.Error8;
                        cmd.Parameters["error9"].Value = props.Error9;
                        cmd.Parameters["error10"].Value = props.Error10;
                        cmd.Parameters["location"].Value = props.Location;
                        cmd.Parameters["driverId"].Value = props.DriverId;
                        cmd.Parameters["logDate"].Value = props.EntryDate;
                        cmd.ExecuteNonQuery();
                    }

                    trans.Commit();
                }
            }

            // Rebuilds the grid so the cell colours match the rows just saved.
            _ReloadGridview();
        }

        private void chkAllGood_CheckedChanged()
        {
            // Ticking All Good clears every error box. Testing CheckState rather than Checked
            // keeps the Indeterminate state set by _LoadStatuses from clearing them, since Checked
            // also reads true for Indeterminate.
            if (chkAllGood.CheckState == CheckState.Checked)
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

        private void chkError_CheckedChanged(object sender, EventArgs e)
        {
            // Only a fully checked error box unticks All Good, so Good and errors stay exclusive
            // while the user edits, and Indeterminate changes from _LoadStatuses do nothing here.
            if (((CheckBox)sender).CheckState == CheckState.Checked)
                chkAllGood.Checked = false;
        }

        private void ddlContract_SelectedIndexChanged()
        {
            try
            {
                _ReloadGridview();
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to load logbook data.", ex);
                Close();
            }
        }

        private void dtCurrent_ValueChanged()
        {
            try
            {
                _ReloadGridview();
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to load logbook data.", ex);
                Close();
            }
        }

        private void _LoadStatuses(List<ExtendedCellProperties> statuses)
        {
            // Every box is reset first, so an empty selection leaves all unchecked, no location
            // and nothing to save.
            Selecteds = statuses;
            chkAllGood.Checked = false;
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
            txtLocation.Text = "";
            lblDifferent.Visible = false;
            if (statuses.Count == 0)
                return;
            var prop = statuses[0];
            // All Good is set before the error boxes: its handler clears the errors when ticked,
            // then the entry's own flags are applied. A true error flag then unticks All Good
            // through chkError_CheckedChanged.
            chkAllGood.Checked = prop.Good;
            chkError1.Checked = prop.Error1;
            chkError2.Checked = prop.Error2;
            chkError3.Checked = prop.Error3;
            chkError4.Checked = prop.Error4;
            chkError5.Checked = prop.Error5;
            chkError6.Checked = prop.Error6;
            chkError7.Checked = prop.Error7;
            chkError8.Checked = prop.Error8;
            chkError9.Checked = prop.Error9;
            chkError10.Checked = prop.Error10;
            txtLocation.Text = prop.Location;
            lblDifferent.Visible = false;
            prop = null;
            // Each later entry that disagrees with a box turns it Indeterminate. Since Checked
            // then reads true, the box stays Indeterminate for the rest of the loop; e.g. Good
            // values true, false, true leave All Good Indeterminate after the second entry.
            for (int i = 1, loopTo = statuses.Count - 1; i <= loopTo; i++)
            {
                var prop2 = statuses[i];
                if (chkAllGood.Checked != prop2.Good)
                    chkAllGood.CheckState = CheckState.Indeterminate;
                if (chkError1.Checked != prop2.Error1)
                    chkError1.CheckState = CheckState.Indeterminate;
                if (chkError2.Checked != prop2.Error2)
                    chkError2.CheckState = CheckState.Indeterminate;
                if (chkError3.Checked != prop2.Error3)
                    chkError3.CheckState = CheckState.Indeterminate;
                if (chkError4.Checked != prop2.Error4)
                    chkError4.CheckState = CheckState.Indeterminate;
                if (chkError5.Checked != prop2.Error5)
                    chkError5.CheckState = CheckState.Indeterminate;
                if (chkError6.Checked != prop2.Error6)
                    chkError6.CheckState = CheckState.Indeterminate;
                if (chkError7.Checked != prop2.Error7)
                    chkError7.CheckState = CheckState.Indeterminate;
                if (chkError8.Checked != prop2.Error8)
                    chkError8.CheckState = CheckState.Indeterminate;
                if (chkError9.Checked != prop2.Error9)
                    chkError9.CheckState = CheckState.Indeterminate;
                if (chkError10.Checked != prop2.Error10)
                    chkError10.CheckState = CheckState.Indeterminate;
                // A differing location clears the box and shows lblDifferent. Once the box is
                // cleared, later entries compare against an empty text, so e.g. locations "A",
                // "B", "A" end empty with the label shown.
                if ((txtLocation.Text ?? "") != (prop2.Location ?? ""))
                {
                    txtLocation.Text = "";
                    lblDifferent.Visible = true;
                }

                prop2 = null;
            }
        }

        private void btnPrintErrors_Click()
        {
            try
            {
                // The grid is moved into a temporary form sized to show all rows and columns
                // without scrolling, captured from the screen and then moved back to its saved
                // bounds. CopyFromScreen reads pixels, so the form must be visible and painted
                // first; Refresh and the 250 ms pause give it time to draw.
                using (var form = new Form())
                {
                    var bounds = new Rectangle(gvSchedule.Location, gvSchedule.Size);
                    // Border and title bar sizes come from the new form's outer size minus its
                    // client size. E.g. width 300 with client 284 gives 8 per side, and height 339
                    // with client 300 gives a title bar of 39 - 8 = 31.
                    double borderThickness = (form.Width - form.ClientSize.Width) / 2d;
                    double titlebarThickness = form.Height - form.ClientSize.Height - borderThickness;
                    form.Parent = null;
                    // Adds four border widths, a 6-pixel margin and a scroll bar width to the
                    // total column width, and likewise to the total row height for the height
                    // below.
                    form.Width = (int)Math.Round(gvSchedule.Columns.GetColumnsWidth(DataGridViewElementStates.None) + borderThickness * 4 + 6 + SystemInformation.VerticalScrollBarWidth);
                    form.Height = (int)Math.Round(gvSchedule.Rows.GetRowsHeight(DataGridViewElementStates.None) + titlebarThickness + borderThickness * 4 + 6 + SystemInformation.HorizontalScrollBarHeight);
                    form.Controls.Add(gvSchedule);
                    gvSchedule.Location = new Point(6, 6);
                    // Leaves a 6-pixel inset on every side of the client area.
                    gvSchedule.Size = new Size(form.ClientSize.Width - 12, form.ClientSize.Height - 12);
                    form.Show();
                    form.Focus();
                    form.Refresh();
                    Thread.Sleep(250);
                    using (var graphics = CreateGraphics())
                    {
                        memoryImage?.Dispose();
                        // Sized to the whole outer form, but only the client region is copied into
                        // its top-left corner. The source starts one border width right of and one
                        // title bar below the form's location.
                        memoryImage = new Bitmap(form.Width, form.Height, graphics);
                    }
                    using (var memoryGraphics = Graphics.FromImage(memoryImage))
                    {
                        memoryGraphics.CopyFromScreen(
                            (int)Math.Round(form.Location.X + borderThickness), 
                            (int)Math.Round(form.Location.Y + titlebarThickness), 
                            0, 
                            0, 
                            new Size((int)Math.Round(form.Width - borderThickness * 2), (int)Math.Round(form.Height - borderThickness * 2 - titlebarThickness))
                        );
                    }
                    // Adding the grid back to this form's Controls takes it out of the temporary
                    // form before that form is disposed.
                    Controls.Add(gvSchedule);
                    gvSchedule.Location = bounds.Location;
                    gvSchedule.Size = bounds.Size;
                }

                // Margins are in hundredths of an inch, so this is a quarter inch on each side.
                // Showing the preview renders printerDocument, whose PrintPage handler is
                // printer_PrintPage.
                printerDocument.DefaultPageSettings.Margins = new System.Drawing.Printing.Margins(25, 25, 25, 25);
                printerDocument.DefaultPageSettings.Landscape = true;
                printerPreview.ShowDialog(My.MyProject.Forms.MDI);
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing grid.", ex);
                Close();
            }
        }

        private void btnPrintHOS_Click()
        {
            // The HOS text for the report range and the selected contract is built first and
            // passed to the report as the extra parameter "HOS". The report is processed before
            // being attached to the MDI parent and shown.
            string hos = Logic.HOSError.GetHOS(dtReportStart.Value, dtReportEnd.Value, ddlContract.SelectedId());
            var report = new ReportProcessQueue();
            report.SetReport_Name("HOSReport");
            report.SetReport_Setup(JR.CAMSReportingSetup);
            report.SetReport_StartDate(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtReportStart.Value));
            report.SetReport_EndDate(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtReportEnd.Value));
            report.SetReport_ExtraParams(new Dictionary<string, object> { { "HOS", hos } });
            report.SetReport_Preview(true);
            report.SetReport_ReturnObjectType((int)Logic.Reports.Results.MDIChild);
            report.ProcessReport();
            report.MdiParent = My.MyProject.Forms.MDI;
            report.Show();
        }

        private void printer_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
        {
            // Scales the capture to the margin width and keeps its proportions; e.g. a margin
            // width of 1050 and a 1500×900 capture give scale 0.7 and height 630. HasMorePages is
            // never set, so one page prints.
            double scale = e.MarginBounds.Width / (double)memoryImage.Width;
            e.Graphics.DrawImage(memoryImage, e.MarginBounds.X, e.MarginBounds.Y, e.MarginBounds.Width, (int)Math.Round(memoryImage.Height * scale));
        }

        private void gvSchedule_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            // Determine if this cell marks the beginning of a header group.
            if (e.RowIndex == -1 | e.ColumnIndex == -1)
                return;
            var row = gvSchedule.Rows[e.RowIndex];
            var cell = row.Cells[e.ColumnIndex];
            var props = (ExtendedCellProperties)(cell.Tag ?? new ExtendedCellProperties());
            if (!props.IsHeader)
                return; // Not a header so don't paint custom.

            // Select the cell that has the header text
            int colspan = props.ColSpan;
            // A negative ColSpan points back to the group's first cell; e.g. column 7 with ColSpan
            // -3 gives head_col 4. The first cell and single cells have a positive span and are
            // their own head.
            int head_col = e.ColumnIndex + (colspan < 0 ? colspan : 0);
            var header = row.Cells[head_col];
            var head_props = (ExtendedCellProperties)(header.Tag ?? new ExtendedCellProperties());
            int head_colspan = head_props.ColSpan;

            // Determine the ending column index of the group.
            int last_col = head_col + head_colspan - 1;

            // The group ends at head_col + span - 1; e.g. a 30-column group from column 4 ends at
            // 33. Each cell grows its bounds right to that end and left to head_col, so every part
            // paints the same merged block and the text lines up.
            var bounds = new Rectangle(e.CellBounds.Location, e.CellBounds.Size);

            // Add width of the following columns in the group.
            for (int i = e.ColumnIndex + 1, loopTo = last_col; i <= loopTo; i++)
                bounds.Width += gvSchedule.Columns[i].Width;

            // Add width of the preceding columns in the group.
            for (int i = e.ColumnIndex - 1, loopTo1 = head_col; i >= loopTo1; i -= 1)
            {
                var col_width = gvSchedule.Columns[i].Width;
                bounds.Location = new Point(bounds.X - col_width, bounds.Y);
                bounds.Width += col_width;
            }

            var headerStyle = gvSchedule.RowHeadersDefaultCellStyle;
            var cBrush = headerStyle.BackColor;
            var cBorder = headerStyle.ForeColor;
            var gridColor = gvSchedule.GridColor;
            var gfx = e.Graphics;

            using (var cellStyle = new SolidBrush(cBrush))
                gfx.FillRectangle(cellStyle, bounds);
            using (var gridBrush = new SolidBrush(gridColor))
            using (var gridLinePen = new Pen(gridBrush))
            {
                // The bottom grid line spans the whole group, while the right line is drawn only
                // by the last cell, leaving no lines between merged cells.
                gfx.DrawLine(gridLinePen, bounds.Left, bounds.Bottom - 1, bounds.Right, bounds.Bottom - 1);
                if (e.ColumnIndex == last_col)
                    gfx.DrawLine(gridLinePen, bounds.Right - 1, bounds.Top, bounds.Right - 1, bounds.Bottom);
            }

            var headerStyle2 = header.Style;
            var fHeader = headerStyle2.Font ?? gvSchedule.Font;
            // Text always comes from the head cell, so follower cells draw it too.
            string txtHeader = header.Value?.ToString() ?? "";

            // Redraw the header text centered (horizontal & vertical) in the header cell group.
            using (var headerFormat = new StringFormat() {Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center})
            using (var b = new SolidBrush(cBorder))
                e.Graphics.DrawString(txtHeader, fHeader, b, bounds, headerFormat);
            // Marking the event handled stops the grid from painting the cell's own content and
            // borders over the merged block.
            e.Handled = true; // We have painted everything we need to.
        }

        private void gvSchedule_SelectionChanged()
        {
            // Header cells are skipped. In this grid, only day cells of driver rows with no stored
            // entry lack a tag. Those get a new unsaved entry with all flags false, the driver id
            // from the row Tag and the date from the column; e.g. column 10 is StartDate plus 7
            // days.
            var statuses = new List<ExtendedCellProperties>();
            foreach (DataGridViewCell cell in gvSchedule.SelectedCells)
            {
                if (cell.Tag is null)
                {
                    statuses.Add(new ExtendedCellProperties() { DriverId = Convert.ToInt32(cell.OwningRow.Tag), EntryDate = StartDate.AddDays(cell.ColumnIndex - 3) });
                    continue;
                }

                var logDate = (ExtendedCellProperties)cell.Tag;
                if (logDate.IsHeader)
                {
                    continue;
                }

                statuses.Add(logDate);
            }

            _LoadStatuses(statuses);
        }

        public void _AutoResizeColumns()
        {
            // After fitting to content, day columns are forced to 30 pixels. Column 3 keeps its
            // content width only when row 0 shows a one-day month group there, as in a 30-day end
            // month. The tag read here exists only after _AddLogbookHeaders has run.
            gvSchedule.AutoResizeCells(true);
            if (((ExtendedCellProperties)gvSchedule.Rows[0].Cells[3].Tag).ColSpan > 1)
            {
                gvSchedule.Columns[3].Width = 30;
            }

            for (int i = 4; i <= 33; i++)
                gvSchedule.Columns[i].Width = 30;
        }

        public void _AddLogbookData(int contract_id, DateTime end_date)
        {
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // One row per driver of the contract, ordered by name. With chkActiveDrivers
                // ticked, suspended and terminated drivers are left out. Only that fixed filter
                // text is concatenated; the contract id is a parameter.
                var cmd = new SqlCommand(@"SELECT FirstName,MiddleName,LastName,Suffix,ID,Terminated,Suspended,HireDate,TermDate,
                    ISNULL(within100AirMiles,0) within100AirMiles
                FROM Driver WHERE ContractId=@contractId" + (chkActiveDrivers.Checked ? " AND Suspended=0 AND Terminated=0" : "") + " ORDER BY LastName,FirstName,MiddleName,Suffix,ID", conn);
                cmd.Parameters.AddWithValue("contractId", contract_id);
                var driver_ids = new Queue<int>();
                using (var reader = cmd.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        string sDriver = reader["LastName"] + ", " + reader["FirstName"] + " " + reader["MiddleName"] + " " + reader["Suffix"];
                        var exempt = Conversion.ToBoolean(reader["within100AirMiles"]);
                        var hired = Conversion.ToNullableDate(reader["HireDate"]);
                        bool terminated = Conversion.ToBoolean(reader["Terminated"]);
                        bool suspended = Conversion.ToBoolean(reader["Suspended"]);
                        // The second column holds the hire date, " - ", and the term date only for
                        // terminated drivers. The name suffix prefers Terminated over Suspended,
                        // and the third column reads "Exempt" when within100AirMiles is set.
                        int row_index = gvSchedule.Rows.Add(new object[] { sDriver + (terminated ? " (Terminated)" : suspended ? " (Suspended)" : ""), (hired.HasValue ? hired.Value.ToString("d") : "") + " - " + (terminated ? (Conversion.ToNullableDate(reader["TermDate"])?.ToString("d") ?? "") : ""), exempt ? "Exempt" : "Logs" });
                        // Name, date and log cells are tagged as one-column headers, so
                        // CellPainting draws them in header colours and selection skips them.
                        for (int i = 0; i <= 2; i++)
                            gvSchedule.Rows[row_index].Cells[i].Tag = new ExtendedCellProperties() { IsHeader = true };
                        // Ids are queued in row order, so the second pass can match rows to
                        // drivers after this reader is closed.
                        driver_ids.Enqueue(Convert.ToInt32(reader["ID"]));
                    }
                }

                // One parameterised query per driver for entries from StartDate to end_date,
                // reused by changing only driverId.
                var cmd2 = new SqlCommand("SELECT * FROM DriverLogBook WHERE DriverID=@driverId AND LogDate>=@dateStart AND LogDate<=@dateEnd ORDER BY LogDate", conn);
                cmd2.Parameters.AddWithValue("driverId", 0);
                cmd2.Parameters.AddWithValue("dateStart", StartDate);
                cmd2.Parameters.AddWithValue("dateEnd", end_date);
                // Driver rows start at index 3 after the three header rows, in queue order, so
                // each Dequeue gives row r's driver. The row Tag keeps the id for cells that have
                // no entry.
                for (int r = 3, loopTo = gvSchedule.Rows.Count - 1; r <= loopTo; r++)
                {
                    int driverId = driver_ids.Dequeue();
                    gvSchedule.Rows[r].Tag = driverId;
                    cmd2.Parameters["driverId"].Value = driverId;
                    using (var reader = cmd2.ExecuteReader())
                    {
                        // Each stored row becomes the tag of the column for its LogDate.
                        while (reader.Read())
                            _SetCellValue(r, (DateTime)reader["LogDate"], new ExtendedCellProperties() { DriverId = driverId, EntryDate = (DateTime)reader["LogDate"], Good = (bool)reader["Good"], Error1 = (bool)reader["Error1"], Error2 = (bool)reader["Error2"], Error3 = (bool)reader["Error3"], Error4 = (bool)reader["Error4"], Error5 = (bool)reader["Error5"], Error6 = (bool)reader["Error6"], Error7 = (bool)reader["Error7"], Error8 = (bool)reader["Error8"], Error9 = (bool)reader["Error9"], Error10 = (bool)reader["Error10"], Location = Conversion.ToString(reader["Location"]) });
                    }
                }
            }
        }

        /// <summary>
        /// Builds three header rows for the 31 days ending at end_date: month groups, weekday
        /// names, then column titles with day numbers. E.g. for a 28-day February, eomOffset is 6
        /// and StartDate is 29 January. Columns 3 to 5 then form a 3-column January group and
        /// columns 6 to 33 a February group. A 31-day month gives offset 3 and one group over all
        /// 31 columns.
        /// </summary>
        public void _AddLogbookHeaders(DateTime end_date)
        {
            // Gets the start date starting 30 days previous to the end date.
            StartDate = end_date.AddDays(-30);

            // Determine offset to start monthly columns.
            int eomDays = DateTime.DaysInMonth(end_date.Year, end_date.Month);
            int eomOffset = 34 - eomDays;
            // Rows are appended, so they land at indices 0 to 2 only on an empty grid;
            // _ReloadGridview clears the rows first, and Shown runs on a new grid.
            DataGridViewRow row1 = gvSchedule.Rows[gvSchedule.Rows.Add()],  row2 = gvSchedule.Rows[gvSchedule.Rows.Add()], row3 = gvSchedule.Rows[gvSchedule.Rows.Add()];
            _MergeCells(row1.Cells[0], 3);
            row1.Cells[eomOffset].Value = end_date.ToString("MMMM yyyy");
            _MergeCells(row1.Cells[eomOffset], eomDays);
            // The previous month's group fills columns 3 to eomOffset - 1, which is 31 - eomDays
            // columns.
            if (eomDays < 31)
            {
                row1.Cells[3].Value = StartDate.ToString("MMMM yyyy");
                _MergeCells(row1.Cells[3], 31 - eomDays);
            }

            for (int i = 3, loopTo = 33; i <= loopTo; i++)
            {
                row2.Cells[i].Value = StartDate.AddDays(i - 3).ToString("ddd");
                row2.Cells[i].Tag = new ExtendedCellProperties() { IsHeader = true };
            }

            _MergeCells(row2.Cells[0], 3);
            row3.Cells[0].Value = "Driver";
            row3.Cells[1].Value = "Hire - Term";
            row3.Cells[2].Value = "HOS/Log";
            for (int i = 0; i <= 2; i++)
                row3.Cells[i].Tag = new ExtendedCellProperties() { IsHeader = true };
            for (int i = 3, loopTo1 = 33; i <= loopTo1; i++)
            {
                // Day numbers run across the month change, e.g. 29, 30, 31, 1, 2 for the February
                // case.
                row3.Cells[i].Value = StartDate.AddDays(i - 3).Day;
                row3.Cells[i].Tag = new ExtendedCellProperties() { IsHeader = true };
            }
        }

        private void _ReloadGridview()
        {
            var selectedDate = dtCurrent.Value;
            // Same month-end calculation as in Me_Shown, but from the chosen month rather than
            // today.
            var endDate = new DateTime(selectedDate.Year, selectedDate.Month, 1).AddMonths(1).AddDays(-1);
            int contractId = ddlContract.SelectedId();
            // Clearing drops all rows and tags; the header build then sets StartDate, which the
            // data load needs, and the resize reads the new header tag.
            gvSchedule.Rows.Clear();
            _AddLogbookHeaders(endDate);
            _AddLogbookData(contractId, endDate);
            _AutoResizeColumns();
        }

        private void _SetCellValue(int row_index, int col_index, ExtendedCellProperties data)
        {
            // The entry becomes the cell tag. Good wins over errors: an entry with both Good and
            // Error3 shows green, any error alone shows red, and otherwise the cell takes the
            // window colour.
            var cell = gvSchedule.Rows[row_index].Cells[col_index];
            cell.Tag = data;
            // Invalidating makes the grid repaint the cell with the new colour.
            gvSchedule.InvalidateCell(cell);
            var prop = (ExtendedCellProperties)cell.Tag;
            if (prop.Good)
            {
                cell.Style.BackColor = Color.LightGreen;
            }
            else if (prop.Error1 | prop.Error2 | prop.Error3 | prop.Error4 | prop.Error5 | prop.Error6 | prop.Error7 | prop.Error8 | prop.Error9 | prop.Error10)
            {
                cell.Style.BackColor = Color.Red;
            }
            else
            {
                cell.Style.BackColor = SystemColors.Window;
            }

            prop = null;
        }

        private void _SetCellValue(int row_index, DateTime dt, ExtendedCellProperties data)
        {
            // Debug.Assert checks, in debug builds only, that the date passed in is the entry's
            // own date.
            Debug.Assert(DateTime.Compare(dt, data.EntryDate) == 0);
            // The column is the day difference from StartDate plus 3; e.g. StartDate 29 January
            // and a log date of 2 February give 4 days, so column 7. The loading query keeps dates
            // between StartDate and the month end, which maps to columns 3 to 33.
            long col = DateAndTime.DateDiff(DateInterval.Day, StartDate, dt) + 3L;
            _SetCellValue(row_index, (int)col, data);
        }

        public void _MergeCells(DataGridViewCell cell, int colspan)
        {
            // Marks the cell as the first of a group spanning colspan columns, and gives each
            // following cell its negative offset; e.g. cell 4 with span 30 gives -1 to cell 5 and
            // -29 to cell 33. Existing tags are reused, and a span of 1 leaves no followers.
            if (cell.Tag is null)
                cell.Tag = new ExtendedCellProperties();
            ((ExtendedCellProperties)cell.Tag).ColSpan = colspan;
            ((ExtendedCellProperties)cell.Tag).IsHeader = true;
            var row = cell.OwningRow;
            for (int c = cell.ColumnIndex + 1, loopTo = cell.ColumnIndex + colspan - 1; c <= loopTo; c++)
            {
                if (row.Cells[c].Tag is null)
                    row.Cells[c].Tag = new ExtendedCellProperties();
                ((ExtendedCellProperties)row.Cells[c].Tag).ColSpan = cell.ColumnIndex - c;
                ((ExtendedCellProperties)row.Cells[c].Tag).IsHeader = true;
            }
        }
    }
}
