/*
 * Shows one month as a seven-column week grid, fills each day cell with the items a SQL query
 * returns for that month, and lists the items of a selected day in a details grid whose rows can
 * open their records in other forms. Changing the month picker, directly or through the previous
 * and next buttons, runs _LoadMonth, which rebuilds the rows, sizes them and then queries the
 * month. Selecting a cell maps it back to a date and runs _LoadDetails with that one day as both
 * query bounds. Both loads use the same _GetSql text and the current user's id, so the day list
 * and the month cells are filtered the same way. The control members are properties whose setters
 * attach the click, value-changed, selection and splitter handlers, so InitializeComponent wires
 * those handlers as it creates each control. The details grid keeps the contract and item ids in
 * hidden columns, and the open buttons read them back by column index.
 */
using System;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    public partial class CalendarNavigator_Calendar : System.Windows.Forms.UserControl
    {
        /// <summary>
        /// Load and Resize are attached here, before InitializeComponent; the other handlers are
        /// attached by the property setters InitializeComponent assigns through. Resize can
        /// therefore fire inside InitializeComponent when the control's size is set, while the
        /// calendar grid has no rows yet, and _ResizeCalendar has to cope with that. The month is
        /// not loaded here but in the Load handler, so no database work happens while the control
        /// is only being constructed.
        /// </summary>
        public CalendarNavigator_Calendar()
        {
            // Subscribed before InitializeComponent, so a size change made during component setup
            // already reaches _ResizeCalendar.
            Load += new EventHandler(CalendarNavigator_Calendar_Load);
            Resize += new EventHandler(CalendarNavigator_Calendar_Resize);

            // This call is required by the Windows Form Designer.
            InitializeComponent();

            // Add any initialization after the InitializeComponent() call

            // Image make easier than trying to figure out issues with copied designer code.
            btnPrevious.Image = My.Resources.Resources.go_previous;
            // Runs after InitializeComponent because the buttons do not exist before it; the
            // assignment replaces the image InitializeComponent loaded for btnNext from the
            // resource manager, so the project resource is the one shown.
            btnNext.Image = My.Resources.Resources.go_next;
        }

        /// <summary>
        /// Reloads the month containing the picker's current value without moving the picker; any
        /// day of the month works because _LoadMonth snaps it to the 1st. Unlike
        /// dtCurrent_ValueChanged it has no design-time check, so it queries the database whenever
        /// it is called.
        /// </summary>
        public void RefreshData()
        {
            _LoadMonth(dtCurrent.Value);
        }

        /// <summary>
        /// The contract button is enabled when the supplied permission function grants either of
        /// the two contract permissions. Both names are always passed to permFunc because | does
        /// not short-circuit. Open Item is not covered here; its handler checks User.current
        /// separately for each item type.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            btnOpenContract.HasPermission = permFunc("Service Contract Entry/Edit") | permFunc("Service Contract View");
        }

        /// <summary>
        /// Runs when the control is first loaded and sets the picker to a date in the current
        /// month. Assigning a different value raises ValueChanged, and the first month load happens
        /// through dtCurrent_ValueChanged rather than through a direct call.
        /// </summary>
        private void CalendarNavigator_Calendar_Load(object sender, EventArgs e)
        {
            // Today minus its own day number is the last day of the previous month; adding a month
            // gives a day in the current month. Example: on the 15th of March, subtracting 15 days
            // gives the last day of February, and AddMonths(1) gives the 28th or 29th of March.
            // Only the month and year are used afterwards.
            dtCurrent.Value = DateAndTime.Today.AddDays(-1 * DateAndTime.Today.Day).AddMonths(1);
        }

        /// <summary>
        /// A change in the control's size can change the grid's client height through its
        /// anchoring, so the row heights are recalculated to keep the rows filling the grid.
        /// </summary>
        private void CalendarNavigator_Calendar_Resize(object sender, EventArgs e)
        {
            _ResizeCalendar();
        }

        private void btnPrevious_Click(object sender, EventArgs e)
        {
            // AddMonths clamps the day when the target month is shorter, for example from the 31st
            // to the 30th. This does not matter, because _LoadMonth and the selection mapping both
            // work from the 1st of the picker's month. The new value raises ValueChanged, which
            // reloads the grid.
            dtCurrent.Value = dtCurrent.Value.AddMonths(-1);
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            // Same clamping as the previous button: moving forward from the 31st of January lands
            // on the last day of February. The changed value reloads the month through
            // dtCurrent_ValueChanged.
            dtCurrent.Value = dtCurrent.Value.AddMonths(1);
        }

        /// <summary>
        /// Every month change ends here, whether it comes from the picker itself, the arrow buttons
        /// or the Load handler, and each one triggers a full month reload from the database.
        /// </summary>
        private void dtCurrent_ValueChanged(object sender, EventArgs e)
        {
            // DesignMode is only true once the control is sited, so LicenseManager.UsageMode also
            // catches design-time construction. Either test returns before any database access,
            // which keeps the designer from trying to open a connection.
            if (DesignMode | LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;

            // The picker's value may hold any day and time; _LoadMonth trims it to the first of
            // its month.
            _LoadMonth(dtCurrent.Value);
        }

        /// <summary>
        /// Turns the selected grid cell back into a calendar date and loads that day's items; with
        /// no current cell the details are cleared instead. Each selection opens its own database
        /// connection for a single-day query.
        /// </summary>
        private void gvCalendar_SelectionChanged(object sender, EventArgs e)
        {
            if (gvCalendar.CurrentCell is not null)
            {
                // The mapping uses the 1st of the picker's month, the same origin _LoadMonth uses
                // to lay out the days, so a cell and its date agree as long as the picker has not
                // changed since the grid was built.
                var firstOfMonth = new DateTime(dtCurrent.Value.Year, dtCurrent.Value.Month, 1);
                DayOfWeek dayOfWeekOfFirstDayOfMonth = firstOfMonth.DayOfWeek;
                int rowIndex = gvCalendar.CurrentCell.RowIndex;
                int columnIndex = gvCalendar.CurrentCell.ColumnIndex;
                // Offset = row × 7 + column − weekday number of the 1st (Sunday = 0). Example: if
                // the 1st is a Wednesday (3), then row 1, column 2 gives 7 + 2 − 3 = 6, and
                // targetDate is the 7th. A blank leading cell such as row 0, column 0 gives −3, a
                // date in the previous month; blank trailing cells give dates after month end. The
                // details list then shows items for days that the month grid does not display.
                DateTime targetDate = firstOfMonth.AddDays(rowIndex * 7 + columnIndex - (int)dayOfWeekOfFirstDayOfMonth);
                _LoadDetails(targetDate);
            }
            else
            {
                // Reached when the grid has no current cell, for example after its rows are
                // cleared, so the details list never keeps items for a cell that no longer exists.
                _ClearDetails();
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // Closes the whole form that hosts this control, not only the control.
            ParentForm.Close();
        }

        /// <summary>
        /// Opens the service contract whose id is in the hidden Contract column of the details row
        /// holding the current cell.
        /// </summary>
        private void btnOpenContract_Click(object sender, EventArgs e)
        {
            // With no current cell there is no row to read, so nothing is opened and no message is
            // shown.
            if (gvDetails.CurrentCell is null)
                return;

            try
            {
                // Index 1 is the ContractID value that _LoadDetails adds as the second cell. Rows
                // from the Birthday and Events query blocks hold 0 here, and a value that cannot
                // be converted raises an exception that the catch below reports.
                int contractId = Conversions.ToInteger(gvDetails.CurrentCell.OwningRow.Cells[1].Value);
                // The record is loaded into the shared form instance before the form is shown.
                My.MyProject.Forms.ServiceContractEntry_OBDAVIO.LoadById(contractId, "");
                My.MyProject.Forms.ServiceContractEntry_OBDAVIO.ShowDefault();
            }
            catch (Exception ex)
            {
                // Any failure in conversion, loading or showing is passed to HandleException with
                // this control and a short message, so no exception escapes the click handler.
                ControlExtensions.HandleException(this, "Error opening contract.", ex);
            }
        }

        /// <summary>
        /// Opens the record behind the selected details row, choosing the form from the Type column
        /// (index 3, the query's ItemDesc) and passing the hidden Item Id column (index 2, the
        /// query's ItemID). Each case checks its own permission on User.current and shows an error
        /// dialog when the permission is missing.
        /// </summary>
        private void btnOpenItem_Click(object sender, EventArgs e)
        {
            // Without a current cell there is no row to read, so the click does nothing.
            if (gvDetails.CurrentCell is null)
                return;

            // isOBDAVIO is read here but not used in this method.
            bool isOBDAVIO = CompanySettings.LoadCached().isOBDAVIO;

            try
            {
                // The row is taken from the current cell, so clicking any column of a row selects
                // that row.
                DataGridViewRow currentRow = gvDetails.CurrentCell.OwningRow;
                // The meaning of ItemID depends on the row's type: it is a driver, vehicle, issue,
                // test, document, contact, event or contract id, depending on which query block
                // produced the row.
                int itemId = Conversions.ToInteger(currentRow.Cells[2].Value);
                string type = Conversions.ToString(currentRow.Cells[3].Value);
                // A null type becomes "" and matches no case. Type strings the query produces
                // without a case here, such as 'Birthday', 'Annual DACH Exp' and 'Client MCS 150
                // Update', leave the switch without opening anything or showing a message.
                switch (type ?? "")
                {
                    // For Client Hazmat Exp the query puts the service contract ID in ItemID, and
                    // this case opens that contract.
                    case "Client Hazmat Exp":
                        {
                            // Either contract permission is enough. | evaluates both checks before
                            // the result is tested.
                            if (User.current.HasPermission("Service Contract Entry/Edit") | User.current.HasPermission("Service Contract View"))
                            {
                                My.MyProject.Forms.ServiceContractEntry_OBDAVIO.LoadById(itemId, "");
                                My.MyProject.Forms.ServiceContractEntry_OBDAVIO.ShowDefault();
                            }
                            else
                            {
                                // All denied branches show the same title and text, whatever the
                                // record type.
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // ItemID for this type is CustomerContact.ID from the Customer Contacts block
                    // of the query.
                    case "Contact":
                        {
                            if (User.current.HasPermission("Client Contact Entry/Edit"))
                            {
                                My.MyProject.Forms.ClientContactEntry.LoadById(itemId);
                                My.MyProject.Forms.ClientContactEntry.ShowNormal();
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // All eight driver expiry types carry Driver.ID as ItemID. That includes both
                    // 'Hazmat Exp' sources: the driver-field block and the Training block, which
                    // selects DriverID as ItemID. Both therefore open DriverEntry.
                    case "DL Exp":
                    case "MC Exp":
                    case "Annual MVR Exp":
                    case "MCMVR Exp":
                    case "Pass Exp":
                    case "Annual COV Exp":
                    case "Hazmat Exp":
                    case "TWIC Exp":
                        {
                            if (User.current.HasPermission("Driver Entry/Edit"))
                            {
                                My.MyProject.Forms.DriverEntry.LoadById(itemId);
                                My.MyProject.Forms.DriverEntry.ShowNormal();
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // ItemID here is DrugAlcoholTest.ID from the query, not the driver's id, so
                    // the test entry form receives a test record id.
                    case "Drug Test Due":
                        {
                            if (User.current.HasPermission("Drug & Alcohol Test Entry/Edit"))
                            {
                                My.MyProject.Forms.DrugAndAlcoholTestEntry_OBDAVIO.ShowNormal();
                                My.MyProject.Forms.DrugAndAlcoholTestEntry_OBDAVIO.LoadById(itemId);
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // ItemID is Issues.ID. The query only returns issues whose status is 'Open',
                    // so only open issues can be reached from the calendar.
                    case "Issue":
                        {
                            if (User.current.HasPermission("Issue Entry/Edit"))
                            {
                                My.MyProject.Forms.IssueEntry.LoadById(itemId);
                                My.MyProject.Forms.IssueEntry.ShowNormal();
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // ItemID is RegistrationDoc.ID from the Registration Doc Expire block.
                    case "Reg Doc Exp":
                        {
                            if (User.current.HasPermission("Registration Document Entry/Edit"))
                            {
                                My.MyProject.Forms.RegistrationDocumentEntry.LoadById(itemId);
                                My.MyProject.Forms.RegistrationDocumentEntry.ShowNormal();
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // The tag, PAI and five tanker types all select Vehicle.ID as ItemID, and
                    // every block filters on NotInService = 0. All of them open the same vehicle
                    // form.
                    case "Tag Exp":
                    case "PAI Due":
                    case "Vehicle V":
                    case "Vehicle K":
                    case "Vehicle I":
                    case "Vehicle P":
                    case "Vehicle E":
                        {
                            if (User.current.HasPermission("Vehicle Entry/Edit"))
                            {
                                My.MyProject.Forms.VehicleEntry.LoadById(itemId, false);
                                My.MyProject.Forms.VehicleEntry.ShowNormal();
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }

                    // ItemID is CalendarEvents.ID. An event that spans several days produces one
                    // row per day through DateRange, but every one of those rows opens the same
                    // event record.
                    case "Event":
                        {
                            if (User.current.HasPermission("Vehicle Entry/Edit"))
                            {
                                My.MyProject.Forms.CalendarEventEntry.LoadById(itemId);
                                My.MyProject.Forms.CalendarEventEntry.ShowNormal();
                            }
                            else
                            {
                                My.MyProject.Forms.MessageError.ShowDialog("Insufficient Permissions", "You do not have permission to view this record.");
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                // Failures from conversion or form loading in any case are reported here, so an
                // unreadable Item Id shows an error instead of crashing the handler.
                ControlExtensions.HandleException(this, "Error opening item.", ex);
            }
        }

        /// <summary>
        /// Sends the shown month, from its first to its last day, to the report screen and shows
        /// it. The print output comes from that screen, not from this grid.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                // Trims the picker's value to the 1st so the range covers whole days of the month,
                // whatever day and time the picker holds.
                var firstOfMonth = new DateTime(dtCurrent.Value.Year, dtCurrent.Value.Month, 1);
                var startDate = firstOfMonth;
                // The 1st of the next month minus one day is the last day of this month: the 30th
                // for a 30-day month, and the 29th for a leap-year February.
                var endDate = firstOfMonth.AddMonths(1).AddDays(-1d);
                // The range is set before the screen is shown, so the screen already has its dates
                // when it opens.
                My.MyProject.Forms.CalendarReportScreen.SetDateRange(startDate, endDate);
                ((Form)My.MyProject.Forms.CalendarReportScreen).ShowNormal();
            }
            catch (Exception ex)
            {
                ControlExtensions.HandleException(this, "Error printing month.", ex);
            }
        }

        /// <summary>
        /// Moving the splitter changes the top panel's height, and the anchored grid's height with
        /// it, so the rows are resized to fill the new space.
        /// </summary>
        private void SplitContainer1_SplitterMoved(object sender, SplitterEventArgs e)
        {
            _ResizeCalendar();
        }

        private void _ClearDetails()
        {
            // Removes every detail row. It runs before each day load and when the selection is
            // lost.
            gvDetails.Rows.Clear();
        }

        /// <summary>
        /// Lists every query row for one date in the details grid. It clears first, so a query that
        /// fails leaves the list empty rather than showing the previously selected day.
        /// </summary>
        private void _LoadDetails(DateTime targetDate)
        {
            _ClearDetails();

            // The using declaration closes the connection when the method returns, including when
            // the reader or a row add throws.
            using var dbConnection = new SqlConnection(Database.ConnectionString);
            dbConnection.Open();
            using var dbCommand = new SqlCommand(_GetSql() ?? "", dbConnection);
            dbCommand.Parameters.AddWithValue("UserId", User.current.id);
            // Passing the same date as both bounds turns each block's range test into a match on
            // that exact day. The Birthday block's month and day comparisons then match only that
            // month and day.
            dbCommand.Parameters.AddWithValue("StartDate", targetDate);
            dbCommand.Parameters.AddWithValue("EndDate", targetDate);
            SqlDataReader reader = dbCommand.ExecuteReader();

            // Values are added in column order Customer, Contract, Item Id, Type, Description. The
            // open buttons depend on this order, because they read indexes 1, 2 and 3.
            while (reader.Read())
                gvDetails.Rows.Add(reader["CustomerName"], reader["ContractID"], reader["ItemID"], reader["ItemDesc"], reader["LongDesc"]);
        }

        /// <summary>
        /// Rebuilds the month grid. It lays out the day numbers, sizes the rows, then queries the
        /// month and appends each returned item to its day's cell. The day layout uses the same
        /// formula as gvCalendar_SelectionChanged, so the two must be changed together.
        /// </summary>
        private void _LoadMonth(DateTime targetMonth)
        {
            // Every later calculation assumes targetMonth is the 1st, both for the weekday offset
            // and for the query's start bound.
            targetMonth = new DateTime(targetMonth.Year, targetMonth.Month, 1);
            int daysInMonth = DateTime.DaysInMonth(targetMonth.Year, targetMonth.Month);
            DayOfWeek startOfWeek = targetMonth.DayOfWeek;
            DayOfWeek endOfWeek = targetMonth.AddMonths(1).AddDays(-1d).DayOfWeek;
            // Rows = floor((weekday of the 1st + days − 1) / 7) + 1. Example: a 31-day month
            // starting on Wednesday (3) gives floor(33 / 7) + 1 = 5 rows. One starting on Saturday
            // (6) gives floor(36 / 7) + 1 = 6. A 28-day February starting on Sunday gives floor(27
            // / 7) + 1 = 4.
            double numRows = Math.Floor(((int)startOfWeek + daysInMonth - 1) / 7d) + 1d;

            // Clear month
            gvCalendar.Rows.Clear();

            // Adds blank rows one at a time. They are created from the row template, so cells that
            // receive no day keep the template's AppWorkspace background.
            for (double i = 1d, loopTo = numRows; i <= loopTo; i++)
                gvCalendar.Rows.Add();

            // Places day numbers 1 to daysInMonth. Each cell's text starts as just its number, and
            // items are appended to it later.
            for (int intDay = 1, loopTo1 = daysInMonth; intDay <= loopTo1; intDay++)
            {
                // Row = floor((day + weekday of the 1st − 1) / 7). Example: day 31 of a month
                // starting on Wednesday (3) gives floor(33 / 7) = 4, the last of the 5 rows.
                int intRow = (int)Math.Round(Math.Floor(checked((intDay + (int)startOfWeek - 1) / 7d)));
                // Column = the same sum modulo 7. For the example above, 33 % 7 = 5, the Friday
                // column, which matches the column order Sunday through Saturday.
                int intCol = (intDay + (int)startOfWeek - 1) % 7;
                var dayCell = gvCalendar.Rows[intRow].Cells[intCol];
                dayCell.Value = Conversions.ToString(intDay);
                // Real days get the Window background, so they stand out from the blank cells that
                // keep the template colour.
                dayCell.Style.BackColor = SystemColors.Window;
            }

            // Rows are sized after they exist and before the query, so the grid is laid out even
            // if the database call then throws.
            _ResizeCalendar();

            using (var dbConnection = new SqlConnection(Database.ConnectionString))
            {
                dbConnection.Open();
                using var dbCommand = new SqlCommand(_GetSql() ?? "", dbConnection);
                dbCommand.Parameters.AddWithValue("UserId", User.current.id);
                // The bounds cover only the shown month. The query's rows therefore fall inside
                // it, and each row is placed by its day number alone.
                dbCommand.Parameters.AddWithValue("StartDate", targetMonth);
                // The end bound starts from the 1st of the next month minus one day, the month's
                // last day, before RoundToDay is applied.
                dbCommand.Parameters.AddWithValue("EndDate", targetMonth.AddMonths(1).AddDays(-1d).RoundToDay(true));
                SqlDataReader reader = dbCommand.ExecuteReader();

                // Fill in month events
                while (reader.Read())
                {
                    // Only the Day part of ItemDate is used for placement. A row dated outside the
                    // shown month would land in the cell of the same day number.
                    var itemDate = Conversions.ToDate(reader["ItemDate"]);
                    // Same row formula as the day layout above, using the item's day. For example,
                    // an item on the 7th of a month starting on Wednesday goes to floor(9 / 7) =
                    // 1.
                    int intRow = (int)Math.Round(Math.Floor(checked((itemDate.Day + (int)startOfWeek - 1) / 7d)));
                    // Column is (7 + 3 − 1) % 7 = 2, the Tuesday column. This matches the cell
                    // where the day number 7 was written.
                    int intCol = (itemDate.Day + (int)startOfWeek - 1) % 7;
                    var dayCell = gvCalendar.Rows[intRow].Cells[intCol];
                    // Appends a blank line and then the item's text to the cell. The text is
                    // ItemDesc, or LongDesc when ItemDesc is 'Event'. When CustomerName is not
                    // empty, " - <customer>:<LongDesc> - <contract id>" follows. Example: a cell
                    // holding "7" becomes "7", a blank line, "DL Exp - <customer>:<driver name> -
                    // <contract id>". Rows arrive in the query's ORDER BY order, so items within a
                    // day are sorted by description, then customer, then contract.
                    dayCell.Value = Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(dayCell.Value, "\r\n"), "\r\n"), Operators.ConditionalCompareObjectEqual(reader["ItemDesc"], "Event", false) ? reader["LongDesc"] : reader["ItemDesc"]), Operators.ConditionalCompareObjectNotEqual(reader["CustomerName"], "", false) ? Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(" - ", reader["CustomerName"]), ":"), reader["LongDesc"]), " - "), reader["ContractId"]) : "");
                    // A cell with at least one item is highlighted light yellow, which replaces
                    // the Window colour set for plain days.
                    dayCell.Style.BackColor = Color.LightYellow;
                }
            }
        }

        /// <summary>
        /// Splits the grid's client height, minus the header, evenly across the rows, rounding down
        /// so the rows never exceed the visible area. With zero rows the division by 0.0 gives
        /// infinity or NaN, but the loop body never runs, so the checked cast is never reached.
        /// This matters when Resize fires before the first month load.
        /// </summary>
        private void _ResizeCalendar()
        {
            // Example: a client height of 378 with a 20-pixel header and 5 rows gives floor(358 /
            // 5) = 71 pixels per row, leaving 3 pixels unused at the bottom.
            double newHeight = Math.Floor(checked(gvCalendar.ClientSize.Height - gvCalendar.ColumnHeadersHeight) / (double)gvCalendar.Rows.Count);
            foreach (DataGridViewRow row in gvCalendar.Rows)
                row.Height = checked((int)Math.Round(newHeight));
        }

        /// <summary>
        /// Returns one UNION ALL query in which every block yields CustomerName, ContractID,
        /// ItemID, ItemDate, ItemDesc and LongDesc. UNION ALL matches columns by position, so a new
        /// block must keep this order. In the MCS 150 block, the month is the DOTNumber's last
        /// digit (0 becomes 10). The year is the current year Y, plus 1 when the second-to-last
        /// digit and Y differ in parity, plus 2 more when that year is Y and the month has already
        /// passed. Example: an ending of 30 with an even Y gives October of Y+1. The date is built
        /// as year × 10000 + month × 100 + 1, the 1st of that month.
        /// </summary>
        public string _GetSql()
        {
            // Most blocks keep a row only if its contract is Active, is among the user's
            // CalendarFilter 'Contracts' entries, has a checked service among the user's 'Service
            // Items' entries, and the user is its contract manager or a listed specialist. Every
            // block also requires a number among the user's 'Items' entries. The Birthday and
            // Events blocks check only that, and they emit CustomerName '' and ContractID 0.
            // Birthday dates use YEAR(@StartDate). The Contact and Events blocks join DateRange to
            // emit one row per day in their span.
            return @"
        -- Customer Contacts
            (SELECT Customer.Name AS CustomerName,ContractID,CustomerContact.ID AS ItemID, DateField AS ItemDate,'Contact' AS ItemDesc,
            CustomerContactType.Name + ' - ' + CustomerContact.ShortDescription AS LongDesc
            FROM DateRange,CustomerContact LEFT JOIN CustomerContactType ON CustomerContact.ContactTypeID = CustomerContactType.ID
            LEFT JOIN ServiceContract ON CustomerContact.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE DateField >=  CAST(CustomerContact.StartTime AS DATE) AND DateField <= CAST(CustomerContact.EndTime AS DATE)
            AND DateField >= @StartDate AND DateField <= @EndDate
            AND ServiceContract.Status = 'Active'
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 1 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            ) UNION ALL
        -- Driver DL Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, CAST(CAST(MONTH(DLExpire) AS VARCHAR) + '/' + CAST(DAY(DLExpire) AS VARCHAR) + '/' + CAST(YEAR(DLExpire) AS VARCHAR) AS Date) AS ItemDate,'DL Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND CAST(Driver.DLExpire AS DATE) >= @StartDate AND CAST(Driver.DLExpire AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 3 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver MC Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(MCExpire) AS VARCHAR) + '/' + CAST(DAY(MCExpire) AS VARCHAR) + '/' + CAST(YEAR(MCExpire) AS VARCHAR) AS Date) AS ItemDate,'MC Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND CAST(Driver.MCExpire AS DATE) >= @StartDate AND CAST(Driver.MCExpire AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 6 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver MC MVR Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(MCMVRExpire) AS VARCHAR) + '/' + CAST(DAY(MCMVRExpire) AS VARCHAR) + '/' + CAST(YEAR(MCMVRExpire) AS VARCHAR) AS Date) AS ItemDate,'MCMVR Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND CAST(Driver.MCMVRExpire AS DATE) >= @StartDate AND CAST(Driver.MCMVRExpire AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 16 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver MVR Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(MVRExpire) AS VARCHAR) + '/' + CAST(DAY(MVRExpire) AS VARCHAR) + '/' + CAST(YEAR(MVRExpire) AS VARCHAR) AS Date) AS ItemDate,'Annual MVR Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND CAST(Driver.MVRExpire AS DATE) >= @StartDate AND CAST(Driver.MVRExpire AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 7 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver COV Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(COVExpire) AS VARCHAR) + '/' + CAST(DAY(COVExpire) AS VARCHAR) + '/' + CAST(YEAR(COVExpire) AS VARCHAR) AS Date) AS ItemDate,'Annual COV Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND CAST(Driver.COVExpire AS DATE) >= @StartDate AND CAST(Driver.COVExpire AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 2 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver Passport Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(PassportExpiration) AS VARCHAR) + '/' + CAST(DAY(PassportExpiration) AS VARCHAR) + '/' + CAST(YEAR(PassportExpiration) AS VARCHAR) AS Date) AS ItemDate,'Pass Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND Driver.PassportExpire=1 AND CAST(Driver.PassportExpiration AS DATE) >= @StartDate AND CAST(Driver.PassportExpiration AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 8 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver Hazmat Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(HazmatTrainingExpiration) AS VARCHAR) + '/' + CAST(DAY(HazmatTrainingExpiration) AS VARCHAR) + '/' + CAST(YEAR(HazmatTrainingExpiration) AS VARCHAR) AS Date) AS ItemDate,'Hazmat Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND Driver.H=1 AND CAST(Driver.HazmatTrainingExpiration AS DATE) >= @StartDate AND CAST(Driver.HazmatTrainingExpiration AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 12 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver TWIC Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, 
            CAST(CAST(MONTH(TWICExpiration) AS VARCHAR) + '/' + CAST(DAY(TWICExpiration) AS VARCHAR) + '/' + CAST(YEAR(TWICExpiration) AS VARCHAR) AS Date) AS ItemDate,'TWIC Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND Driver.TWIC=1 AND CAST(Driver.TWICExpiration AS DATE) >= @StartDate AND CAST(Driver.TWICExpiration AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 13 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Driver DACH Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, CAST(CAST(MONTH(annualDashExpire) AS VARCHAR) + '/' + CAST(DAY(annualDashExpire) AS VARCHAR) + '/' + CAST(YEAR(annualDashExpire) AS VARCHAR) AS Date) AS ItemDate,'Annual DACH Exp' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName AS LongDesc
            FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Driver.Terminated=0 AND CAST(Driver.annualDashExpire AS DATE) >= @StartDate AND CAST(Driver.annualDashExpire AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 24 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Drug/Alcohol Test
            (SELECT Customer.Name AS CustomerName,DrugAlcoholTest.ContractID,DrugAlcoholTest.ID AS ItemID, 
            CAST(CAST(MONTH(DueDate) AS VARCHAR) + '/' + CAST(DAY(DueDate) AS VARCHAR) + '/' + CAST(YEAR(DueDate) AS VARCHAR) AS Date) AS ItemDate,'Drug Test Due' AS ItemDesc,
            Driver.LastName + ', ' + Driver.FirstName + ' - ' + DrugAlcoholTestType.Name AS LongDesc
            FROM DrugAlcoholTest LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID
            LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID
            WHERE CAST(DrugAlcoholTest.DueDate AS DATE) >= @StartDate AND CAST(DrugAlcoholTest.DueDate AS DATE) <= @EndDate
            AND NOT (DrugAlcoholTest.Completed=1 OR DrugAlcoholTest.Status='Not Tested' OR DrugAlcoholTest.Status='Refusal')
            AND DrugAlcoholTest.ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId )
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId ))
            AND 22 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId )
            AND ((ServiceContract.ContractManagerID =  @UserId ) OR ( @UserId  IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId )
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Client Hazmat Expire
            (SELECT Customer.Name AS CustomerName,ServiceContract.ID,ServiceContract.ID AS ItemID, 
            CAST(CAST(MONTH(HazmatExpirationDate) AS VARCHAR) + '/' + CAST(DAY(HazmatExpirationDate) AS VARCHAR) + '/' + CAST(YEAR(HazmatExpirationDate) AS VARCHAR) AS Date) AS ItemDate, 
            'Client Hazmat Exp' AS ItemDesc,
            Customer.Name + ' - ' + ' Hazmat Expire' AS LongDesc
            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE ServiceContract.Status = 'Active' AND Customer.HASMAT=1 AND CAST(ServiceContract.HazmatExpirationDate AS DATE) >= @StartDate AND CAST(ServiceContract.HazmatExpirationDate AS DATE) <= @EndDate
            AND ServiceContract.ID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 14 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Client MCS 150 Update
            (SELECT Customer.Name CustomerName, sc.ID, sc.ID ItemId,
                CAST(CAST(
			            -- If current year and month has passed, go two years further.
			            CASE WHEN ExpirationYear=YEAR(GETDATE()) AND ExpirationMonth<MONTH(GETDATE())
			            THEN ExpirationYear+2 ELSE ExpirationYear END * 10000
                        -- Add in month and day
			            + ExpirationMonth * 100 + 1
		            AS VARCHAR) AS DATE) AS ItemDate,
		        'Client MCS 150 Update' AS ItemDesc,
		        Customer.Name + ' - ' + ' MCS 150 Update - ' + Customer.DOTNumber AS LongDesc
            FROM (SELECT SC.ID ID, ContractManagerID, Customer.Name ClientName, DOTNumber, Status, BillPeriodID, CustomerID,
                    -- Last digit is month; 0 becomes 10.
			            CASE SUBSTRING(DOTNumber,LEN(DOTNumber),1) WHEN 0 THEN 10 ELSE SUBSTRING(DOTNumber,LEN(DOTNumber),1) END ExpirationMonth,
                    -- Second from last digit is even/odd year.
			            (SUBSTRING(DOTNumber,LEN(DOTNumber)-1,1) + YEAR(GETDATE())%2) % 2 + YEAR(GETDATE()) ExpirationYear
		            FROM ServiceContract SC
		            LEFT JOIN Customer ON SC.CustomerID=Customer.ID
		            WHERE SC.Status='Active' AND ISNUMERIC(DOTNumber)=1) sc
            LEFT JOIN Customer ON sc.CustomerID=Customer.ID
            LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID
            LEFT JOIN ServiceContractBillPeriod ON sc.BillPeriodID=ServiceContractBillPeriod.ID
            WHERE sc.Status='Active'
            AND sc.ID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID=@UserId)
            AND 22 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID=@UserId)
            AND ((sc.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = sc.ID)))
            --AND sc.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND CASE WHEN ISNUMERIC(sc.DOTNumber)=1
	            THEN CAST(CAST(
		            CASE WHEN ExpirationYear=YEAR(GETDATE()) AND ExpirationMonth<MONTH(GETDATE())
		            THEN ExpirationYear+2 ELSE ExpirationYear END * 10000
		            + CASE WHEN ExpirationMonth=0 THEN 10 ELSE ExpirationMonth END * 100  
		            + 1 AS VARCHAR) AS DATE)
	            ELSE '12/12/2018' END
		        BETWEEN @StartDate AND @EndDate)
	        UNION ALL
        -- Registration Doc Expire
            (SELECT Customer.Name AS CustomerName,ContractID,RegistrationDoc.ID AS ItemID, 
            CAST(CAST(MONTH(ExpDate) AS VARCHAR) + '/' + CAST(DAY(ExpDate) AS VARCHAR) + '/' + CAST(YEAR(ExpDate) AS VARCHAR) AS Date) AS ItemDate,'Reg Doc Exp' AS ItemDesc,
            RegistrationDocType.Name AS LongDesc
            FROM RegistrationDoc LEFT JOIN ServiceContract ON RegistrationDoc.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            LEFT JOIN RegistrationDoctype ON RegistrationDoc.TypeID = RegistrationDocType.ID
            WHERE CAST(ExpDate AS DATE) >= @StartDate AND CAST(ExpDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 9 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle Tag Expire
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(TagExpiration) AS VARCHAR) + '/' + CAST(DAY(TagExpiration) AS VARCHAR) + '/' + CAST(YEAR(TagExpiration) AS VARCHAR) AS Date) AS ItemDate,'Tag Exp' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND CAST(TagExpiration AS DATE) >= @StartDate AND CAST(TagExpiration AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 10 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle PAI Due
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(PAIDue) AS VARCHAR) + '/' + CAST(DAY(PAIDue) AS VARCHAR) + '/' + CAST(YEAR(PAIDue) AS VARCHAR) AS Date) AS ItemDate,'PAI Due' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear + ' | ' + Vehicle.VIN AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND CAST(PAIDue AS DATE) >= @StartDate AND CAST(PAIDue AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 11 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
            --AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle V Due
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(TankerVExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerVExpireDate) AS VARCHAR) + '/' + CAST(YEAR(TankerVExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle V' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND TankerVExpire=1 AND CAST(TankerVExpireDate AS DATE) >= @StartDate AND CAST(TankerVExpireDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 17 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
           -- AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle K Due
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(TankerKExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerKExpireDate) AS VARCHAR) + '/' + CAST(YEAR(TankerKExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle K' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND TankerKExpire=1 AND CAST(TankerKExpireDate AS DATE) >= @StartDate AND CAST(TankerKExpireDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 18 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
           -- AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle I Due
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(TankerIExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerIExpireDate) AS VARCHAR) + '/' + CAST(YEAR(TankerIExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle I' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND TankerIExpire=1 AND CAST(TankerIExpireDate AS DATE) >= @StartDate AND CAST(TankerIExpireDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 19 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
          --  AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle P Due
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(TankerPExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerPExpireDate) AS VARCHAR) + '/' + CAST(YEAR(TankerPExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle P' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND TankerPExpire=1 AND CAST(TankerPExpireDate AS DATE) >= @StartDate AND CAST(TankerPExpireDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 20 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
          --  AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Vehicle E Due
            (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, 
            CAST(CAST(MONTH(TankerEExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerEExpireDate) AS VARCHAR) + '/' + CAST(YEAR(TankerEExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle E' AS ItemDesc,
            Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Vehicle.NotInService=0 AND TankerEExpire=1 AND CAST(TankerEExpireDate AS DATE) >= @StartDate AND CAST(TankerEExpireDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 21 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
           -- AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Issue Due
            (SELECT Customer.Name AS CustomerName,ContractID,Issues.ID AS ItemID, 
            CAST(CAST(MONTH(DueDate) AS VARCHAR) + '/' + CAST(DAY(DueDate) AS VARCHAR) + '/' + CAST(YEAR(DueDate) AS VARCHAR) AS Date) AS ItemDate,'Issue' AS ItemDesc,
            REPLACE(REPLACE( Issues.Category + ' - ' + Issues.Description + ' (' + Issues.ItemDesc + ')','(AUTO ISSUE) ',''),'Driver: ','')  AS LongDesc
            FROM Issues LEFT JOIN ServiceContract ON Issues.ContractID = ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Issues.Status='Open' AND  CAST(Issues.DueDate AS DATE) >= @StartDate AND CAST(Issues.DueDate AS DATE) <= @EndDate
            AND ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contracts' AND EmployeeID = @UserId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @UserId))
            AND 5 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            AND ((ServiceContract.ContractManagerID = @UserId) OR (@UserId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
           -- AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @UserId)
            AND ServiceContract.Status = 'Active'
            ) UNION ALL
        -- Employee BD
            (SELECT '' AS CustomerName,0 AS ContractID,Employee.ID AS ItemID, 
            CAST(CAST(MONTH(DOB) AS VARCHAR) + '/' + CAST(DAY(DOB) AS VARCHAR) + '/' + CAST(YEAR(@StartDate) AS VARCHAR) AS Date) AS ItemDate,'Birthday' AS ItemDesc,
            Employee.LastName + ', ' + Employee.FirstName AS LongDesc
            FROM Employee 
            WHERE (MONTH(DOB) >= MONTH(@StartDate)) AND (MONTH(DOB) <= MONTH(@EndDate)) AND (DAY(DOB) >= DAY(@StartDate)) AND (DAY(DOB) <= DAY(@EndDate))
            AND 4 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            ) UNION ALL
        -- Events
            (SELECT '' AS CustomerName,0 AS ContractID,CalendarEvents.ID AS ItemID,
            DateRange.DateField AS ItemDate,'Event' AS ItemDesc,
            CalendarEvents.Description AS LongDesc
            From CalendarEvents, DateRange
            WHERE DateRange.DateField >= CAST(CalendarEvents.EventDateStart AS Date) AND DateRange.DateField <= CAST(CalendarEvents.EventDateEnd AS Date) AND DateRange.DateField >= @StartDate AND DateRange.DateField <= @EndDate
            AND 15 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @UserId)
            ) UNION ALL
        -- Hazmat Training Expire
            (SELECT Customer.Name CustomerName, Training.ContractID, DriverID ItemID, ExpireDate ItemDate, 
	            'Hazmat Exp' ItemDesc, Driver.LastName + ', ' + Driver.FirstName LongDesc
            FROM Training
            LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
            LEFT JOIN Driver ON Training.DriverID=Driver.ID
            LEFT JOIN ServiceContract ON Training.ContractID=ServiceContract.ID
            LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
            WHERE Expires=1 AND ExpireDate BETWEEN @StartDate AND @EndDate
            AND Training.ContractID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType='Contracts' AND EmployeeID=@userId)
            AND ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ContractServiceMap WHERE Checked=1 AND ServiceItemID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Service Items' AND EmployeeID = @userId))
            AND ((ServiceContract.ContractManagerID = @userId) OR (@userId IN (SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID = ServiceContract.ID)))
           -- AND ServiceContract.ContractManagerID IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Contract Manager' AND EmployeeID = @userId)
            AND ServiceContract.Status = 'Active'
            AND TrainingTopic.ID=3
            AND 12 IN (SELECT ItemID FROM CalendarFilter WHERE FilterType = 'Items' AND EmployeeID = @userId))
        ORDER BY ItemDate,ItemDesc,CustomerName,ContractID";
        }
    }
}
