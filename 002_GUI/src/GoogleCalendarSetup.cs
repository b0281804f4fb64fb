/*
 * Runs a Windows Forms dialog for linking the current user's Google Calendar with the contact
 * records in SQL Server. The buttons reset the stored OAuth token folder, start a sync through
 * GoogleCalendarFunctions, or close the form. ConnectToGoogleCalendarAPI authorizes from
 * credentials.json and a per-user token folder and stores the result in the service field.
 * SendNewEventsToGoogle and UpdateEventsFromGoogle use that field, so a connection has to be made
 * before either of them runs. The first pushes future open contacts that have no calendar ID and
 * writes the returned ID back; the second pulls changed start and end times for contacts that
 * already have one. Every step reports by appending a timestamped line to txtResults.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;
using Google.Apis.Auth.OAuth2;
using Google.Apis.Calendar.v3;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Services;
using Google.Apis.Util.Store;
using GUI.My;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    /// <summary>
    /// The control properties below attach their Click handlers when they are assigned, so the
    /// assignments in InitializeComponent are what connect each button to its handler.
    /// </summary>
    [DesignerGenerated]
    public class GoogleCalendarSetup : Form
    {
        #region --internal variables--
        /// <summary>
        /// InitializeComponent never assigns this container, so the null check in Dispose is what
        /// stops it from being used.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// These backing fields are reached through the properties further down, which move event
        /// handlers whenever a new control is assigned.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnResetPerms")]
        private Button _btnResetPerms;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnSyncEvents")]
        private Button _btnSyncEvents;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("txtResults")]
        private TextBox _txtResults;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnExit")]
        private Button _btnExit;

        /// <summary>
        /// Assigned only by ConnectToGoogleCalendarAPI and read by the send and update routines,
        /// which call methods on it and need it set first.
        /// </summary>
        private CalendarService service;
        /// <summary>
        /// Holds the scopes requested during authorization; the constructor sets them to
        /// calendar-event access.
        /// </summary>
        string[] Scopes;
        string ApplicationName;

        /// <summary>
        /// Authorization result; it also serves as the HTTP initializer for the service, which lets
        /// it attach and refresh the access token on each request.
        /// </summary>
        UserCredential credential;
        #endregion
    #region --constructors and init--
    public GoogleCalendarSetup()
    {
        // Must be set before any authorization, because ConnectToGoogleCalendarAPI passes this
        // array to the broker.
        Scopes = new[] { CalendarService.Scope.CalendarEvents };
        ApplicationName = "Google Calendar API .NET Quickstart";
        // Runs the property setters, which attach the button Click handlers.
        InitializeComponent();
    }

    [DebuggerNonUserCode]
    protected override void Dispose(bool disposing)
    {
        try
        {
            // disposing is true for an explicit Dispose() call and false during finalization; only
            // in the first case are managed components released.
            if (disposing && components != null)
            {
                components.Dispose();
            }
        }
        finally
        {
            // Sits in finally so the base form is released even if disposing the components
            // throws.
            base.Dispose(disposing);
        }
    }

    [DebuggerStepThrough]
    private void InitializeComponent()
    {
        var resources = new System.ComponentModel.ComponentResourceManager(typeof(GoogleCalendarSetup));
        btnResetPerms = new Button();
        btnSyncEvents = new Button();
        txtResults = new TextBox();
        btnExit = new Button();
        SuspendLayout();
        // 
        // btnResetPerms
        // 
        btnResetPerms.Location = new Point(12, 12);
        btnResetPerms.Name = "btnResetPerms";
        btnResetPerms.Size = new Size(148, 37);
        btnResetPerms.TabIndex = 13;
        btnResetPerms.Text = "Reset Perms";
        btnResetPerms.UseVisualStyleBackColor = true;
        // 
        // btnSyncEvents
        // 
        btnSyncEvents.Location = new Point(166, 12);
        btnSyncEvents.Name = "btnSyncEvents";
        btnSyncEvents.Size = new Size(148, 37);
        btnSyncEvents.TabIndex = 14;
        btnSyncEvents.Text = "Sync Events";
        btnSyncEvents.UseVisualStyleBackColor = true;
        // 
        // txtResults
        // 
        txtResults.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        txtResults.Location = new Point(12, 55);
        txtResults.Multiline = true;
        txtResults.Name = "txtResults";
        txtResults.Size = new Size(692, 401);
        txtResults.TabIndex = 15;
        // 
        // btnExit
        // 
        btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnExit.Location = new Point(556, 12);
        btnExit.Name = "btnExit";
        btnExit.Size = new Size(148, 37);
        btnExit.TabIndex = 16;
        btnExit.Text = "Exit";
        btnExit.UseVisualStyleBackColor = true;
        // 
        // GoogleCalendarSetup
        // 
        AutoScaleDimensions = new SizeF(6F, 13F);
        AutoScaleMode = AutoScaleMode.Font;
        ClientSize = new Size(716, 468);
        Controls.Add(btnExit);
        Controls.Add(txtResults);
        Controls.Add(btnSyncEvents);
        Controls.Add(btnResetPerms);
        Icon = (Icon)resources.GetObject("$this.Icon");
        Name = "GoogleCalendarSetup";
        Text = "Google Calendar Setup";
        ResumeLayout(false);
        PerformLayout();
    }

    /// <summary>
    /// The setter removes the handler from the old button before storing the new one and attaching
    /// it, so a replaced button stops firing and the handler is never attached twice; Synchronized
    /// locks the instance during the swap.
    /// </summary>
    internal virtual Button btnResetPerms
    {
        get => _btnResetPerms;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = btnResetPerms_Click;
            if (_btnResetPerms != null)
            {
                _btnResetPerms.Click -= value2;
            }
            _btnResetPerms = value;
            if (_btnResetPerms != null)
            {
                _btnResetPerms.Click += value2;
            }
        }
    }

    internal virtual Button btnSyncEvents
    {
        get => _btnSyncEvents;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = btnSyncEvents_Click;
            if (_btnSyncEvents != null)
            {
                _btnSyncEvents.Click -= value2;
            }
            _btnSyncEvents = value;
            if (_btnSyncEvents != null)
            {
                _btnSyncEvents.Click += value2;
            }
        }
    }

    /// <summary>
    /// Has no event handler, so its setter only stores the value.
    /// </summary>
    internal virtual TextBox txtResults
    {
        get => _txtResults;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtResults = value;
    }

    internal virtual Button btnExit
    {
        get => _btnExit;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = btnExit_Click;
            if (_btnExit != null)
            {
                _btnExit.Click -= value2;
            }
            _btnExit = value;
            if (_btnExit != null)
            {
                _btnExit.Click += value2;
            }
        }
    }
    #endregion

    #region --connect/disconnect--
    private void btnConnect_Click(object sender, EventArgs e)
    {
    }

    private void ConnectToGoogleCalendarAPI()
    {
        try
        {
            // The file is opened relative to the working directory; if it is missing, the
            // exception is logged by the catch and service keeps its previous value.
            using (FileStream stream = new FileStream("credentials.json", FileMode.Open, FileAccess.Read))
            {
                // The token folder is separate for each user, so username jdoe gives
                // token.json.jdoe; fullPath true makes FileDataStore use the path as given instead
                // of placing it under the application-data folder.
                string credPath = "token.json." + User.current.username;
                // .Result blocks the UI thread until a saved token is loaded or the browser
                // consent is finished; failures come back wrapped in an AggregateException, which
                // the catch below logs.
                credential = GoogleWebAuthorizationBroker.AuthorizeAsync(
                    GoogleClientSecrets.FromStream(stream).Secrets,
                    Scopes,
                    "user",
                    CancellationToken.None,
                    new FileDataStore(credPath, fullPath: true)).Result;

                // Appends a CRLF, the current time and the message, the same log format used
                // throughout the form.
                txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Credential file saved to: " + credPath;
            }

            // Create the Calendar API service.
            var initializer = new BaseClientService.Initializer();
            // The service is built only after authorization succeeds, so a failure above leaves it
            // unchanged.
            initializer.HttpClientInitializer = credential;
            initializer.ApplicationName = "VB.NET Calendar Sample";
            service = new CalendarService(initializer);
        }
        catch (Exception ex)
        {
            // Writes the full exception text, including the stack trace, to the log box.
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - " + ex.ToString();
        }
    }

    #endregion
    #region --buttons--

    private void btnResetPerms_Click(object sender, EventArgs e)
    {
        // Has to build the same path as ConnectToGoogleCalendarAPI, or the wrong folder is
        // deleted; the recursive delete removes the saved token, so the next authorization asks
        // for consent again.
        string credPath = "token.json." + User.current.username;
        if (Directory.Exists(credPath))
            Directory.Delete(credPath, true);
        // Logged even when no folder existed.
        txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Perms Reset";
    }

    private void btnSyncEvents_Click(object sender, EventArgs e)
    {
        // The sync itself runs in GoogleCalendarFunctions; this form only reports the bool it
        // returns.
        if (GoogleCalendarFunctions.SyncGoogleCalendar())
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Sync Success";
        else
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Sync Failure";
    }

    #endregion

    #region --events/calendars--
    private void SendNewEventsToGoogle()
    {
        string sqlString;
        string updateString;
        // The second command and connection exist because an open SqlDataReader keeps conn busy,
        // so the per-row UPDATE has to run on conn2.
        SqlCommand sqlCmd = new SqlCommand();
        SqlCommand upCmd = new SqlCommand();
        SqlDataReader rdr;
        SqlConnection conn = new SqlConnection(Database.ConnectionString);
        SqlConnection conn2 = new SqlConnection(Database.ConnectionString);
        try
        {
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Send New Events Started";

            conn.Open();
            conn2.Open();
            sqlCmd.Connection = conn;
            upCmd.Connection = conn2;
            // The parameters are created once with placeholder values and reassigned for each row
            // inside the loop.
            upCmd.Parameters.Add(new SqlParameter("@GoogleCalendarID", SqlDbType.VarChar)).Value = "";
            upCmd.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = 0;

            // Selects future open contacts on active contracts loaded to the current user in
            // ContractLoad, but only those whose GoogleCalendarID is NULL or empty; the conditions
            // on CustomerContact also drop contracts that have no contact row.
            sqlString = @"SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit,CustomerClientType.Name ClientType, CustomerType.Name CarrierType, CustomerContact.ID AS ContactID,CustomerContact.ShortDescription,CustomerContact.Description,CustomerContact.Location,CustomerContact.EndTime
            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID
                LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID
                LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID --AND CustomerContact.ContactTypeID IN (7,10) AND CustomerContact.Status='Open'
            WHERE ServiceContract.Status='Active'
	            AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID))
	            AND CustomerContact.StartTime > GETDATE()-- BETWEEN @dtStart AND @dtEnd
				AND CustomerContact.Status='Open'
                AND ISNULL(CustomerContact.GoogleCalendarID,'')=''
            ORDER BY NextVisit,Customer.Name,ServiceContract.ID";

            sqlCmd.CommandText = sqlString;
            sqlCmd.Parameters.AddWithValue("specialistID", User.current.id);
            rdr = sqlCmd.ExecuteReader();
            while (rdr.Read())
            {
                var newEvent = new Google.Apis.Calendar.v3.Data.Event();
                newEvent.Attendees = new List<EventAttendee>();
                newEvent.Start = new EventDateTime();
                newEvent.End = new EventDateTime();
                // A NULL start or end makes ToDate throw, and the catch then ends the whole loop;
                // rows already sent keep the IDs written for them.
                newEvent.Start.DateTime = Conversions.ToDate(rdr["NextVisit"]);
                newEvent.End.DateTime = Conversions.ToDate(rdr["EndTime"]);
                // Builds the title as client - contract (location) - short description, so Acme,
                // 12, Site A and Visit give "Acme - 12 (Site A) - Visit".
                newEvent.Summary = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(rdr["ClientName"], " - "), rdr["ContractID"]), " ("), rdr["Location"]), ") - "), rdr["ShortDescription"]));
                // Adds the contact ID to the description, so Check pumps with ID 345 becomes
                // "Check pumps (ID:345)".
                newEvent.Description = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(rdr["Description"], " (ID:"), rdr["ContactID"]), ")"));
                newEvent.Reminders = new Event.RemindersData();
                // This true is overwritten below; the event is sent with UseDefault false and a
                // single popup reminder 60 minutes before it starts, which replaces the calendar's
                // default reminders.
                newEvent.Reminders.UseDefault = true;
                var newReminder = new EventReminder();
                newReminder.Method = "popup";
                newReminder.Minutes = 60;
                newEvent.Reminders.Overrides = new List<EventReminder>();
                newEvent.Reminders.Overrides.Add(newReminder);
                newEvent.Reminders.UseDefault = false;

                // Inserts into the primary calendar of the authorized account; Execute is
                // synchronous and any API error jumps to the catch.
                var request = service.Events.Insert(newEvent, "primary");
                var result = request.Execute();
                string rec = result.Id;
                updateString = "UPDATE CustomerContact SET GoogleCalendarID=@GoogleCalendarID WHERE ID=@ID";
                upCmd.CommandText = updateString;
                // Saving the returned ID excludes this contact from the next send query and
                // includes it in UpdateEventsFromGoogle.
                upCmd.Parameters["@GoogleCalendarID"].Value = result.Id;
                upCmd.Parameters["@ID"].Value = RuntimeHelpers.GetObjectValue(rdr["ContactID"]);
                upCmd.ExecuteNonQuery();

                txtResults.Text = Conversions.ToString(Operators.AddObject(txtResults.Text, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject("\r\n" + Conversions.ToString(DateAndTime.Now) + " - Added: ", rdr["ClientName"]), " - "), rdr["ContractID"]), " ("), rdr["Location"]), ") - "), rdr["ShortDescription"]), " Google ID:"), result.Id)));
                newEvent = new Event();
            }

            // Reached only on success; the finally block closes both connections either way.
            rdr.Close();
        }
        catch (Exception ex)
        {
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - " + ex.ToString();
        }
        finally
        {
            // Runs after success or failure, so neither connection stays open.
            conn.Close();
            conn2.Close();
        }
        // Appended even after an error, so a failure is logged before this line.
        txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Send New Events Finished";
    }

    private void UpdateEventsFromGoogle()
    {
        string sqlString;
        string updateString;
        SqlCommand sqlCmd = new SqlCommand();
        SqlCommand upCmd = new SqlCommand();
        SqlDataReader rdr;
        SqlConnection conn = new SqlConnection(Database.ConnectionString);
        SqlConnection conn2 = new SqlConnection(Database.ConnectionString);
        try
        {
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Update Events Started";

            conn.Open();
            conn2.Open();
            sqlCmd.Connection = conn;
            upCmd.Connection = conn2;
            // Placeholder values, replaced for each changed row.
            upCmd.Parameters.Add(new SqlParameter("@StartTime", SqlDbType.DateTime)).Value = DateAndTime.Now;
            upCmd.Parameters.Add(new SqlParameter("@EndTime", SqlDbType.DateTime)).Value = DateAndTime.Now;
            upCmd.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = 0;

            // The mirror image of the send query: same filters, but only contacts that already
            // have a GoogleCalendarID, which is also selected so the event can be fetched.
            sqlString = @"SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit,CustomerContact.EndTime,CustomerClientType.Name ClientType, CustomerType.Name CarrierType, CustomerContact.ID AS ContactID,CustomerContact.ShortDescription,CustomerContact.Description,CustomerContact.Location,CustomerContact.GoogleCalendarID
            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID
                LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID
                LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID --AND CustomerContact.ContactTypeID IN (7,10) AND CustomerContact.Status='Open'
            WHERE ServiceContract.Status='Active'
	            AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID))
	            AND CustomerContact.StartTime > GETDATE()-- BETWEEN @dtStart AND @dtEnd
				AND CustomerContact.Status='Open'
                AND ISNULL(CustomerContact.GoogleCalendarID,'')<>''
            ORDER BY NextVisit,Customer.Name,ServiceContract.ID";

            sqlCmd.CommandText = sqlString;
            sqlCmd.Parameters.AddWithValue("specialistID", User.current.id);
            rdr = sqlCmd.ExecuteReader();
            while (rdr.Read())
            {

                // Fetches the event by its stored ID; if the event cannot be fetched, the
                // exception stops processing of the remaining rows.
                EventsResource.GetRequest request = service.Events.Get("primary", Conversions.ToString(rdr["GoogleCalendarID"]));
                Event result = request.Execute();

                // Late-bound comparison of Google's start and end with the database values; if
                // either differs, Google wins. For example, a row at 09:00-10:00 whose event was
                // moved to 11:00-12:00 is rewritten to 11:00-12:00. Title and description are not
                // pulled back.
                if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(result.Start.DateTime, rdr["NextVisit"], false), Operators.CompareObjectNotEqual(result.End.DateTime, rdr["EndTime"], false))))
                {
                    updateString = "UPDATE CustomerContact SET StartTime=@StartTime,EndTime=@EndTime WHERE ID=@ID";
                    upCmd.CommandText = updateString;
                    upCmd.Parameters["@StartTime"].Value = result.Start.DateTime;
                    upCmd.Parameters["@EndTime"].Value = result.End.DateTime;
                    upCmd.Parameters["@ID"].Value = RuntimeHelpers.GetObjectValue(rdr["ContactID"]);
                    upCmd.ExecuteNonQuery();

                    txtResults.Text = Conversions.ToString(Operators.AddObject(txtResults.Text, Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject("\r\n" + Conversions.ToString(DateAndTime.Now) + " - Updated: ", rdr["ClientName"]), " - "), rdr["ContractID"]), " ("), rdr["Location"]), ") - "), rdr["ShortDescription"]), " Google ID:"), result.Id)));
                }
            }

            // Reached only if every row was processed without error.
            rdr.Close();
        }
        catch (Exception ex)
        {
            txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - " + ex.ToString();
        }
        finally
        {
            // Closing in finally releases both connections whether the loop finished or threw.
            conn.Close();
            conn2.Close();
        }
        txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - Update Events Finished";
    }
    #endregion
    #region --exit--
    private void btnExit_Click(object sender, EventArgs e)
    {
        // Releases the form and its controls, so the instance can't be shown again.
        Dispose();
    }

    /// <summary>
    /// Runs only the send step; UpdateEventsFromGoogle is not part of it.
    /// </summary>
    private void SyncCalendarEvents()
    {
        this.SendNewEventsToGoogle();
    }
    #endregion
    }
}
