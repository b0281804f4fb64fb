/*
 * A Windows form that syncs one employee's Gmail and Google Calendar with the SQL Server CRM
 * tables. On load it fills the employee list, and choosing an employee fills the read-only boxes
 * that every later step uses as the current employee: ID, email, user name and stored token text.
 * Each sync button first calls Connect, which rebuilds the Gmail and Calendar service objects from
 * that token, and then runs the sync. Email sync turns messages from the chosen dates into
 * CustomerContact rows on matching active contracts. Calendar sync first copies changed event
 * times back to contacts and then pushes new future contacts as events. Progress and errors are
 * appended to txtResults, and a last-sync time is stamped only when the sync reports success.
 */
using Google.Apis.Auth.OAuth2;
using Google.Apis.Calendar.v3;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Gmail.v1;
using Google.Apis.Gmail.v1.Data;
using Google.Apis.Services;
using Google.Apis.Util.Store;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Runtime.CompilerServices;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using SqlClient = System.Data.SqlClient;

namespace GUI
{
    public partial class GoogleAPISync : System.Windows.Forms.Form
    {

        /// <summary>
        /// Sets up the load handler, the read-only Gmail and calendar-events scopes and the
        /// application name before InitializeComponent builds the controls.
        /// </summary>
        public GoogleAPISync()
        {
            // The handler is attached here, so LoadEmployees and the default date range run when
            // the form is first shown.
            Load += GoogleAPISync_Load;
            // These scopes are requested in Connect; a stored token must have been granted them
            // for the API calls to be allowed.
            Scopes = new[] { GmailService.Scope.GmailReadonly, CalendarService.Scope.CalendarEvents };
            ApplicationName = "Google API CAMS Sync";

            // This call is required by the designer.
            InitializeComponent();

            // Add any initialization after the InitializeComponent() call.
        }

        /// <summary>
        /// Both service fields are null until Connect succeeds, and each Connect replaces them, so
        /// the sync methods must run only after a true result from Connect.
        /// </summary>
        private GmailService serviceEmail;
        private CalendarService serviceCalendar;
        /// <summary>
        /// Scopes and ApplicationName are set once in the constructor and read on every Connect.
        /// </summary>
        private string[] Scopes;
        private string ApplicationName;
        /// <summary>
        /// Holds the user credential from the last Connect; it is also the HTTP initializer for
        /// both services, so it adds the access token to their requests.
        /// </summary>
        private UserCredential credential;

        /// <summary>
        /// Fills the employee drop-down with ListItem entries (display text "LastName, FirstName",
        /// value the integer ID). Any failure is shown in a message box, and the list stays as far
        /// as it was filled.
        /// </summary>
        private void LoadEmployees()
        {
            var cmdEmp = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader drEmp;
            var conEmp = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                ddlEmployee.Items.Clear();
                cmdEmp.Connection = conEmp;
                conEmp.Open();
                // Only active employees that carry the flag column tested here and a non-empty
                // GoogleAPICredentials value are listed, so every entry has token text that
                // Connect can write out.
                cmdEmp.CommandText = "SELECT ID,UserName,Email,FirstName,LastName FROM Employee WHERE ISNULL(Inactive,0)=0 " + "AND ISNULL(OBDAVIOEmployee,0)=1 " + "AND ISNULL(GoogleAPICredentials,'') <>'' " + "ORDER BY LastName,FirstName";
                drEmp = cmdEmp.ExecuteReader();
                // Each row becomes a ListItem whose value is read back by
                // ddlEmployee_SelectedIndexChanged to load that employee.
                while (drEmp.Read())
                    ddlEmployee.Items.Add(new ListItem(drEmp["LastName"] + ", " + drEmp["FirstName"], Conversions.ToInteger(drEmp["ID"])));
                drEmp.Close();
                // The wait cursor is reset only on this success path; when an exception is thrown
                // it is left as it was.
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                // SetProjectError and ClearProjectError keep the Visual Basic Err object in step
                // with the caught exception; the same pattern wraps every catch block in this
                // class.
                ProjectData.SetProjectError(ex);
                var EX = ex;
                MessageBox.Show(EX.ToString());
                ProjectData.ClearProjectError();
            }
            finally
            {
                // Closing in finally releases the connection whether or not the query threw.
                conEmp.Close();
            }
        }

        /// <summary>
        /// Disposing the form closes it and releases its components.
        /// </summary>
        private void btnExit_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        /// <summary>
        /// Loads the employee list, then sets the default range to yesterday through tomorrow, both
        /// at midnight. Example: on the 10th the pickers show the 9th and the 11th, which
        /// SyncEmails turns into an after/before search.
        /// </summary>
        private void GoogleAPISync_Load(object sender, EventArgs e)
        {
            LoadEmployees();
            // DateAdd on today's date keeps the time at midnight, so only the day part is shown or
            // used.
            dtStart.Value = DateAndTime.DateAdd(DateInterval.Day, -1d, DateAndTime.Now.Date).Date;
            dtEnd.Value = DateAndTime.DateAdd(DateInterval.Day, 1d, DateAndTime.Now.Date).Date;
        }

        /// <summary>
        /// Runs Connect and then SyncEmails for the loaded employee, and stamps
        /// GoogleAPILastEmailSync only when SyncEmails returns true. Failures are reported as lines
        /// in txtResults.
        /// </summary>
        private void btnGetEmails_Click(object sender, EventArgs e)
        {
            if (Connect())
            {
                // SyncEmails returns true even if single CreateClientContact calls caught their
                // own errors, since those are written to the log and do not end the loop.
                if (SyncEmails())
                    UpdateLastSyncEmail(txtID.Text);
                else
                    txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " ERROR Syncing Emails";
            }
            else
            {
                txtResults.Text = txtResults.Text + "\r\nError Connecting";
            }
        }

        // Google's sign-in flow with the program's sign-in server (as AutoSync's GoogleFlowInitializer does with its settings).
        private class FlowInitializer : Google.Apis.Auth.OAuth2.Flows.GoogleAuthorizationCodeFlow.Initializer
        {
            /// <summary>
            /// Passes the provider's authorization and token URIs to the Google code flow and
            /// builds the revoke URI from the token URI. Because "/revoke" is an absolute path, a
            /// token URI with path /a/token yields the same scheme and host with path /revoke.
            /// </summary>
            public FlowInitializer(Logic.OauthProvider google) : base(google.AuthUri, google.TokenUri, new Uri(new Uri(google.TokenUri), "/revoke").ToString()) { }
        }

        /// <summary>
        /// Builds the Gmail and Calendar services for the employee in the text boxes and returns
        /// true on success. It writes the employee's stored token text where FileDataStore looks
        /// for it, then runs the authorization flow against that store. On an empty ID or any
        /// exception it logs a line and returns false, leaving the service fields unchanged.
        /// </summary>
        private bool Connect()
        {
            bool blnRet = false;
            try
            {
                // txtID is filled only by LoadEmployee, so an empty ID means no employee was
                // loaded.
                if (Operators.CompareString(txtID.Text, "", false) != 0)
                {
                    string credStr = txtCredentials.Text;
                    // The token folder is named per user name, relative to the working directory,
                    // so switching employees uses a different folder.
                    string strDir = "token.json." + txtUserName.Text;
                    // FileDataStore stores an item under the type's full name, a dash and the key,
                    // so this is the file it reads for a TokenResponse under the key "user" passed
                    // to AuthorizeAsync below.
                    string credPath = strDir + @"\Google.Apis.Auth.OAuth2.Responses.TokenResponse-user";
                    // Forces TLS 1.2 for every later HTTPS call made through ServicePointManager
                    // in this process.
                    ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
                    // The folder is deleted and recreated on every connect, so the file written
                    // next holds only the token text from the database, even though the writer
                    // opens it for append.
                    if (Directory.Exists(strDir))
                        Directory.Delete(strDir, true);
                    My.MyProject.Computer.FileSystem.CreateDirectory(strDir);
                    // The token text is written as it was stored; AuthorizeAsync then loads it
                    // from this file instead of asking the user to sign in, as long as it can be
                    // used or refreshed.
                    using (var file = new StreamWriter(credPath, true))
                    {
                        file.WriteLine(credStr);
                    }

                    var google = Logic.OauthProvider.CreateGoogleSmtpProvider(); // the program's Google sign-in server, as the calendar sync's
                    using (var stream = new FileStream("credentials.json", FileMode.Open, FileAccess.Read))
                    {
                        // Client secrets come from credentials.json in the working directory. The
                        // true flag makes FileDataStore use strDir as a full path. Result blocks
                        // the UI thread until authorization finishes, and an authorization error
                        // arrives as an exception that the catch below logs.
                        credential = GoogleWebAuthorizationBroker.AuthorizeAsync(new FlowInitializer(google) { ClientSecrets = GoogleClientSecrets.FromStream(stream).Secrets }, Scopes, "user", System.Threading.CancellationToken.None, new FileDataStore(strDir, true)).Result;
                        txtResults.Text = txtResults.Text + "\r\nCredentials opened from DB";
                    }

                    // One initializer is shared by both services, so they use the same credential,
                    // application name and base URI.
                    var service = new BaseClientService.Initializer();
                    service.HttpClientInitializer = credential;
                    service.ApplicationName = ApplicationName;
                    // Both services send their requests to the root of the host in the provider's
                    // token URI, with a trailing slash, and not to the library's default
                    // endpoints.
                    service.BaseUri = new Uri(new Uri(google.TokenUri), "/").ToString();
                    serviceEmail = new GmailService(service);
                    serviceCalendar = new CalendarService(service);
                    blnRet = true;
                }
                else
                {
                    txtResults.Text = txtResults.Text + "\r\nNo Employee Selected";
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var EX = ex;
                txtResults.Text = txtResults.Text + "\r\n" + EX.ToString();
                ProjectData.ClearProjectError();
            }

            return blnRet;
        }

        /// <summary>
        /// Pushes the employee's future open contacts that have no GoogleCalendarID to the primary
        /// calendar, then stores each new event ID on its contact. Returns false on any exception
        /// with no message, and the caller writes the error line. Rows handled before the failure
        /// keep their events and IDs.
        /// </summary>
        private bool SendNewEventsToGoogle()
        {
            string strSQL, strSQL2;
            var cmdCustomer = new SqlClient.SqlCommand();
            var cmdUpdate = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader drCustomer;
            var conCustomer = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            // Two connections are needed because the reader keeps conCustomer busy while the
            // UPDATE runs; without multiple active result sets, a SqlClient connection with an
            // open reader cannot execute another command.
            var conUpdate = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            bool blnRet = true;
            long CustomersProcessed = 0L;
            try
            {
                conCustomer.Open();
                conUpdate.Open();
                cmdCustomer.Connection = conCustomer;
                cmdUpdate.Connection = conUpdate;
                // The parameters are created once with dummy values and only their values change
                // per row, so one UPDATE command serves the whole loop.
                cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@GoogleCalendarID", SqlDbType.VarChar)).Value = "";
                cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@ID", SqlDbType.BigInt)).Value = 0;
                // Selects open contacts starting after the server's current time on active
                // contracts that ContractLoad ties to this specialist, and only those with an
                // empty GoogleCalendarID. Text after "--" up to each line break is an SQL comment,
                // so the date pickers play no part here.
                strSQL = "SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit," + "CustomerClientType.Name ClientType, CustomerType.Name CarrierType, CustomerContact.ID AS ContactID," + "CustomerContact.ShortDescription,CustomerContact.Description,CustomerContact.Location,CustomerContact.EndTime\r\n" + "            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\n" + "                LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID\r\n" + "                LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID\r\n" + "                LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID " + "--AND CustomerContact.ContactTypeID IN (7,10) AND CustomerContact.Status='Open'\r\n" + "            WHERE ServiceContract.Status='Active'\r\n" + "\t            AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID))\r\n" + "\t            AND CustomerContact.StartTime > GETDATE()-- BETWEEN @dtStart AND @dtEnd\r\n" + "\t\t\t\tAND CustomerContact.Status='Open'\r\n" + "                AND ISNULL(CustomerContact.GoogleCalendarID,'')=''\r\n" + "            ORDER BY NextVisit,Customer.Name,ServiceContract.ID";
                cmdCustomer.CommandText = strSQL;
                // AddWithValue passes the ID text as a string parameter, which SQL Server converts
                // when it compares the parameter with ContractSpecialistID.
                cmdCustomer.Parameters.AddWithValue("specialistID", txtID.Text);
                drCustomer = cmdCustomer.ExecuteReader();
                while (drCustomer.Read())
                {
                    // Attendees, Start and End are created here so the fields below can be set
                    // without null checks.
                    var eventCustomer = new Event() { Attendees = new List<EventAttendee>(), Start = new EventDateTime(), End = new EventDateTime() };
                    eventCustomer.Start.DateTime = (DateTime?)drCustomer["NextVisit"];
                    eventCustomer.End.DateTime = (DateTime?)drCustomer["EndTime"];
                    eventCustomer.Summary = drCustomer["ClientName"] + " - " + drCustomer["ContractID"] + " (" + drCustomer["Location"] + ") - " + drCustomer["ShortDescription"];
                    eventCustomer.Description = drCustomer["Description"] + " (ID:" + drCustomer["ContactID"] + ")";

                    // Default reminders are turned off and a single popup 60 minutes before the
                    // start is used in their place.
                    eventCustomer.Reminders = new Event.RemindersData() { UseDefault = true };
                    var reminder = new EventReminder() { Method = "popup", Minutes = 60 };
                    eventCustomer.Reminders.Overrides = new List<EventReminder>();
                    eventCustomer.Reminders.Overrides.Add(reminder);
                    eventCustomer.Reminders.UseDefault = false;
                    // Inserts the event into the primary calendar of the authorized user; the
                    // returned Event carries the ID that Google assigned.
                    var recurringEvent = serviceCalendar.Events.Insert(eventCustomer, "primary").Execute();

                    // Writing the ID back is what stops the next run from sending the same contact
                    // again, since the query only picks rows with an empty GoogleCalendarID.
                    strSQL2 = "UPDATE CustomerContact SET GoogleCalendarID=@GoogleCalendarID WHERE ID=@ID";
                    cmdUpdate.CommandText = strSQL2;
                    cmdUpdate.Parameters["@GoogleCalendarID"].Value = recurringEvent.Id;
                    cmdUpdate.Parameters["@ID"].Value = RuntimeHelpers.GetObjectValue(drCustomer["ContactID"]);
                    cmdUpdate.ExecuteNonQuery();
                    CustomersProcessed = checked(CustomersProcessed + 1L);
                }

                drCustomer.Close();
                // Example: three selected contacts give the log line "... Send Calendar Events
                // (Sent: 3)".
                txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " Send Calendar Events (Sent: " + Conversions.ToString(CustomersProcessed) + ")";
            }
            catch (Exception ex)
            {
                // The exception is dropped and only the false result reaches the caller.
                ProjectData.SetProjectError(ex);
                var ErrorInfo = ex;
                blnRet = false;
                ProjectData.ClearProjectError();
            }
            finally
            {
                conCustomer.Close();
                conUpdate.Close();
            }

            return blnRet;
        }

        /// <summary>
        /// For the employee's future open contacts that already have a GoogleCalendarID, fetches
        /// each event and, when its start or end differs from the stored times, copies Google's
        /// times into the contact. Returns false on any exception, including a failed Get for a
        /// single event, which ends the loop.
        /// </summary>
        private bool UpdateEventsFromGoogle()
        {
            string strSQL, strSQL2;
            var cmdCustomer = new SqlClient.SqlCommand();
            var cmdUpdate = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader drCustomer;
            var conCustomer = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            var conUpdate = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            bool blnRet = true;
            long CustomersProcessed = 0L, CustomersUpdated = 0L;
            try
            {
                conCustomer.Open();
                conUpdate.Open();
                cmdCustomer.Connection = conCustomer;
                cmdUpdate.Connection = conUpdate;

                // Parameters are created once with placeholder values; each matched row overwrites
                // the values before ExecuteNonQuery.
                cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@StartTime", SqlDbType.DateTime)).Value = DateAndTime.Now;
                cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@EndTime", SqlDbType.DateTime)).Value = DateAndTime.Now;
                cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@ID", SqlDbType.BigInt)).Value = 0;
                // The same filter as SendNewEventsToGoogle except that GoogleCalendarID must be
                // non-empty, so the two methods handle disjoint sets of contacts.
                strSQL = "SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit,CustomerContact.EndTime," + "CustomerClientType.Name ClientType, CustomerType.Name CarrierType, CustomerContact.ID AS ContactID,CustomerContact.ShortDescription," + "CustomerContact.Description,CustomerContact.Location,CustomerContact.GoogleCalendarID\r\n" + "            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\n" + "                LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID\r\n" + "                LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID\r\n" + "                LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID " + "--AND CustomerContact.ContactTypeID IN (7,10) AND CustomerContact.Status='Open'\r\n" + "            WHERE ServiceContract.Status='Active'\r\n" + "\t            AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID))\r\n" + "\t            AND CustomerContact.StartTime > GETDATE()-- BETWEEN @dtStart AND @dtEnd\r\n" + "\t\t\t\tAND CustomerContact.Status='Open'\r\n" + "                AND ISNULL(CustomerContact.GoogleCalendarID,'')<>''\r\n" + "            ORDER BY NextVisit,Customer.Name,ServiceContract.ID";
                cmdCustomer.CommandText = strSQL;
                cmdCustomer.Parameters.AddWithValue("specialistID", txtID.Text);
                drCustomer = cmdCustomer.ExecuteReader();
                while (drCustomer.Read())
                {
                    // Uses the ID stored by SendNewEventsToGoogle to look up the event in the
                    // primary calendar.
                    var request = serviceCalendar.Events.Get("primary", Conversions.ToString(drCustomer["GoogleCalendarID"]));
                    var eventPrimary = request.Execute();
                    // Compares with Visual Basic object semantics; a difference in either the
                    // start or the end triggers the update.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(eventPrimary.Start.DateTime, drCustomer["NextVisit"], false), Operators.CompareObjectNotEqual(eventPrimary.End.DateTime, drCustomer["EndTime"], false))))
                    {
                        // Google's times win: they overwrite both times in the database and the
                        // edit is stamped with the server time and the 'Google Calendar' editor
                        // name.
                        strSQL2 = "UPDATE CustomerContact SET StartTime=@StartTime,EndTime=@EndTime,EditedDate=GETDATE(),EditedBy='Google Calendar' WHERE ID=@ID ";
                        cmdUpdate.CommandText = strSQL2;
                        cmdUpdate.Parameters["@StartTime"].Value = eventPrimary.Start.DateTime;
                        cmdUpdate.Parameters["@EndTime"].Value = eventPrimary.End.DateTime;
                        cmdUpdate.Parameters["@ID"].Value = RuntimeHelpers.GetObjectValue(drCustomer["ContactID"]);
                        cmdUpdate.ExecuteNonQuery();
                        CustomersUpdated = checked(CustomersUpdated + 1L);
                    }

                    CustomersProcessed = checked(CustomersProcessed + 1L);
                }

                drCustomer.Close();
                txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " Update Calendar Events (Processed: " + Conversions.ToString(CustomersProcessed) + " Updated: " + Conversions.ToString(CustomersUpdated) + ")";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ErrorInfo = ex;
                blnRet = false;
                ProjectData.ClearProjectError();
            }
            finally
            {
                conCustomer.Close();
                conUpdate.Close();
            }

            return blnRet;
        }

        /// <summary>
        /// Lists the messages in the chosen date range, reads each one's headers, body and labels,
        /// and passes each client address to CreateClientContact. Sent messages use each To address
        /// and received ones each From address. Returns true once the loop finishes and the summary
        /// is logged; any exception is logged and gives false.
        /// </summary>
        private bool SyncEmails()
        {
            long MessageCount = 0L, ClientContactsCreatedSent = 0L, ClientContactsCreatedReceived = 0L;
            bool blnRet = false;
            try
            {
                // The Gmail user ID is the employee's email from the database, so that account
                // must be the one the token was granted for.
                var listRequest = serviceEmail.Users.Messages.List(txtEmail.Text);
                // Only this single page of results is read; no page token is requested, so at most
                // 1000 message IDs are handled per click.
                listRequest.MaxResults = 1000L;
                listRequest.IncludeSpamTrash = true;
                // Builds the Gmail search with the after: and before: operators, using the picker
                // dates turned into strings with Visual Basic conversion.
                listRequest.Q = "after:" + Conversions.ToString(dtStart.Value.Date) + " before:" + Conversions.ToString(dtEnd.Value.Date);
                var listResponse = listRequest.Execute();

                // An empty result has a null Messages list, in which case the loop is skipped and
                // the summary reports zero.
                if (listResponse != null && listResponse.Messages != null)
                {
                    foreach (var messageItem in listResponse.Messages)
                    {
                        string strTo = "", strFrom = "", strDateTime = "", strSubject = "", strBody = "";
                        var email = serviceEmail.Users.Messages.Get(txtEmail.Text, messageItem.Id).Execute();
                        // Header names are matched exactly and case-sensitively, and a header that
                        // appears twice keeps its last value.
                        foreach (var header in email.Payload.Headers)
                        {
                            if (Operators.CompareString(header.Name, "Date", false) == 0)
                                strDateTime = header.Value;
                            else if (Operators.CompareString(header.Name, "From", false) == 0)
                                strFrom = header.Value;
                            else if (Operators.CompareString(header.Name, "To", false) == 0)
                                strTo = header.Value;
                            else if (Operators.CompareString(header.Name, "Subject", false) == 0)
                                strSubject = header.Value;
                        }

                        // A body with data and no parts is decoded directly. Otherwise the text is gathered
                        // from the nested parts.
                        if (email.Payload.Parts == null & email.Payload.Body?.Data != null)
                        {
                            // Decodes the base64url body text; the ref write-back stores the same
                            // string, since DecodeBase64String does not change it.
                            string bodyData = email.Payload.Body.Data;
                            string decodedData = DecodeBase64String(ref bodyData);
                            email.Payload.Body.Data = bodyData;
                            strBody = decodedData;
                        }
                        else
                        {
                            strBody = GetNestedBodyParts(email.Payload.Parts, "");
                        }

                        // InternalDate is in Unix milliseconds; FromUnixTimeMilliseconds gives a
                        // UTC offset, so DateTime here is the UTC time.
                        var dtIN = DateTimeOffset.FromUnixTimeMilliseconds(email.InternalDate.Value).DateTime;
                        // A fixed five hours is subtracted from that UTC time before it is stored
                        // as the contact's start and end.
                        var GoogleDT = dtIN - new TimeSpan(5, 0, 0);

                        // A message carrying the SENT label is treated as sent. Any other message
                        // is treated as received.
                        if (email.LabelIds != null && email.LabelIds.Contains("SENT"))
                        {
                            // *************** Sent Items
                            string[] ToEmailAddresses = ExtractEmailAddressesFromString(strTo);
                            int Loop1 = checked(ToEmailAddresses.Count() - 1);
                            for (int Loop = 0, loopTo = Loop1; Loop <= loopTo; Loop++)
                                ClientContactsCreatedSent = checked(ClientContactsCreatedSent + CreateClientContact(messageItem.Id, strFrom, ToEmailAddresses[Loop], GoogleDT, strSubject, strBody, "SEND"));
                        }
                        else // *************** RECEIVED
                        {
                            string[] FromEmailAddresses = ExtractEmailAddressesFromString(strFrom);
                            int Loop1 = checked(FromEmailAddresses.Count() - 1);
                            // For received mail each From address is tried on its own, while the
                            // full To header is passed through for the description text.
                            for (int Loop = 0, loopTo1 = Loop1; Loop <= loopTo1; Loop++)
                                ClientContactsCreatedReceived = checked(ClientContactsCreatedReceived + CreateClientContact(messageItem.Id, FromEmailAddresses[Loop], strTo, GoogleDT, strSubject, strBody, "RECEIVE"));
                        }

                        MessageCount = checked(MessageCount + 1L);
                    }
                }

                // Example: 12 messages with 2 sent-item and 1 received-item rows inserted log
                // "Processed: 12 / Sent Item Contacts: 2 / Received Item Contacts:1".
                txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " Emails Sycned (Processed: " + Conversions.ToString(MessageCount) + " / Sent Item Contacts: " + Conversions.ToString(ClientContactsCreatedSent) + " / Received Item Contacts:" + Conversions.ToString(ClientContactsCreatedReceived) + ")";
                blnRet = true;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var EX = ex;
                txtResults.Text = txtResults.Text + "\r\n" + EX.ToString();
                ProjectData.ClearProjectError();
            }

            return blnRet;
        }

        /// <summary>
        /// Returns every substring that matches a simple address pattern, in order of appearance; a
        /// source with no match gives an empty array.
        /// </summary>
        private string[] ExtractEmailAddressesFromString(string source)
        {
            // The pattern needs a local part, an @, a domain part and a final label of two to five
            // letters, so display names and angle brackets are left out of the match.
            var mc = System.Text.RegularExpressions.Regex.Matches(source, @"([a-zA-Z0-9_\-\.]+)@([a-zA-Z0-9_\-\.]+)\.([a-zA-Z]{2,5})");
            int z;
            // The array length equals the number of matches; the loop below copies each match's
            // text.
            var s = new string[checked(mc.Count - 1 + 1)];
            int loopTo = checked(unchecked(s.Length) - 1);
            for (z = 0; z <= loopTo; z++)
                s[z] = mc[z].Value;
            return s;
        }

        /// <summary>
        /// Inserts one closed CustomerContact row for each active contract whose client staff email
        /// equals the lookup address, and returns how many rows it inserted. For SEND the lookup
        /// address is mTo, otherwise mFrom. Nothing is done when the message ID, sender or
        /// recipient is empty, and errors are logged with the count so far returned.
        /// </summary>
        private long CreateClientContact(string mID, string mFrom, string mTo, System.DateTime mdate, string mSubject, string mBody, string SendReceive)
        {
            string strSQL, strLookup, strInsert;
            var cmdCustomer = new SqlClient.SqlCommand();
            var cmdInsert = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader drCustomer;
            var conCustomer = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            var conInsert = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            long ClientContactsCreated = 0L;
            try
            {
                conCustomer.Open();
                conInsert.Open();
                cmdCustomer.Connection = conCustomer;
                cmdInsert.Connection = conInsert;
                // The insert parameters are all created once; the same command first runs the
                // COUNT lookup and then the INSERT, and only @ContractID changes between
                // contracts.
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0;
                // The employee ID text is converted to BigInt by the parameter when the command
                // runs.
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@EmployeeID", SqlDbType.BigInt)).Value = txtID.Text;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@StartTime", SqlDbType.DateTime)).Value = mdate;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@EndTime", SqlDbType.DateTime)).Value = mdate;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@TravelTime", SqlDbType.Float)).Value = 0;
                // Every synced email is stored with ContactTypeID 4, closed status, the GMAIL
                // source and the 'GMAIL SYNC' editor.
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@ContactTypeID", SqlDbType.BigInt)).Value = 4;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@ShortDescription", SqlDbType.VarChar)).Value = mSubject;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@Description", SqlDbType.VarChar)).Value = "From: " + mFrom + "\r\nTo: " + mTo + "\r\n" + mBody;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@Location", SqlDbType.VarChar)).Value = "";
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@Status", SqlDbType.VarChar)).Value = "Closed";
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "GMAIL SYNC";
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@Source", SqlDbType.VarChar)).Value = "GMAIL";
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@GoogleMailID", SqlDbType.VarChar)).Value = mID;
                cmdInsert.Parameters.Add(new SqlClient.SqlParameter("@SendReceive", SqlDbType.VarChar)).Value = SendReceive;
                // The three tests use & so all are evaluated; any empty value skips the lookup and
                // the method returns 0.
                if (Operators.CompareString(mID, "", false) != 0 & Operators.CompareString(mTo, "", false) != 0 & Operators.CompareString(mFrom, "", false) != 0)
                {
                    // No Duplicate Emails
                    strSQL = "SELECT ServiceContract.ID FROM ClientStaff LEFT JOIN ServiceContract ON ClientStaff.ContractID=ServiceContract.ID " + "WHERE TRIM(ClientStaff.Email)=TRIM(@EmailList) AND LEN(ClientStaff.Email)>3 AND ClientStaff.CategoryID<>@ClientStaffOBDAVIOCategoryID AND ServiceContract.Status='Active' " + "AND NOT @GoogleID IN (SELECT GoogleMailID FROM CustomerContact WHERE NOT GoogleMailID IS NULL AND ISNULL(Source,'')='GMAIL') " + "AND ISNULL(ServiceContract.ID,0)>0 ORDER BY ServiceContract.ID";
                    // The lookup address is the single extracted address, since SyncEmails passes
                    // one extracted address in mTo for sent mail and in mFrom for received mail.
                    if (Operators.CompareString(SendReceive, "SEND", false) == 0)
                        cmdCustomer.Parameters.Add(new SqlClient.SqlParameter("@EmailList", SqlDbType.VarChar)).Value = mTo;
                    else
                    {
                        cmdCustomer.Parameters.Add(new SqlClient.SqlParameter("@EmailList", SqlDbType.VarChar)).Value = mFrom;
                    }

                    // Staff in category 5 are left out, and any message ID already stored on a
                    // GMAIL-sourced contact yields no rows. Once one call has inserted a row for
                    // this message, later calls for its other addresses find nothing.
                    cmdCustomer.Parameters.Add(new SqlClient.SqlParameter("@ClientStaffOBDAVIOCategoryID", SqlDbType.BigInt)).Value = 5;
                    cmdCustomer.Parameters.Add(new SqlClient.SqlParameter("@GoogleID", SqlDbType.VarChar)).Value = mID;
                    cmdCustomer.CommandText = strSQL;
                    drCustomer = cmdCustomer.ExecuteReader();
                    while (drCustomer.Read())
                    {
                        // Two staff rows on the same contract return that contract twice; this
                        // per-contract count ensures only one row per message and contract is
                        // inserted.
                        strLookup = "SELECT COUNT(ID) FROM CustomerContact WHERE ISNULL(GoogleMailID,'')=@GoogleMailID AND ContractID=@ContractID";
                        cmdInsert.Parameters["@ContractID"].Value = RuntimeHelpers.GetObjectValue(drCustomer["ID"]);
                        cmdInsert.CommandText = strLookup;
                        // The INSERT runs only when no contact on this contract already carries
                        // this message ID.
                        if (Conversions.ToDouble(cmdInsert.ExecuteScalar()) == 0d)
                        {
                            // EditedBy and EditedDate are set to the same values as EnteredBy and
                            // EnteredDate when the row is created.
                            strInsert = "INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, TravelTime, ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate, Source, GoogleMailID, SendReceive)";
                            strInsert += " VALUES (@ContractID, @EmployeeID, @StartTime, @EndTime, @TravelTime, @ContactTypeID, @ShortDescription, @Description, @Location, @Status, @EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @Source, @GoogleMailID, @SendReceive)";
                            cmdInsert.Parameters["@ContractID"].Value = RuntimeHelpers.GetObjectValue(drCustomer["ID"]);
                            cmdInsert.CommandText = strInsert;
                            cmdInsert.ExecuteNonQuery();
                            ClientContactsCreated = checked(ClientContactsCreated + 1L);
                        }
                    }

                    drCustomer.Close();
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var EX = ex;
                txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " - " + EX.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                conCustomer.Close();
                conInsert.Close();
            }

            // Inserts done before an exception stay committed and are counted in this result.
            return ClientContactsCreated;
        }

        /// <summary>
        /// Decodes a Gmail base64url string to UTF-8 text by mapping '-' to '+' and '_' to '/'
        /// before standard decoding. Example: "aGk-" becomes "aGk+", which decodes to "hi&gt;". The
        /// ref argument is never reassigned, and input that is not valid base64 throws
        /// FormatException to the caller.
        /// </summary>
        private string DecodeBase64String(ref string s)
        {
            string encode = s.Replace("-", "+");
            encode = encode.Replace("_", "/");
            byte[] data = Convert.FromBase64String(encode);
            string decodedString = Encoding.UTF8.GetString(data);
            return decodedString;
        }

        /// <summary>
        /// Walks the MIME part tree depth-first and appends the decoded data of each leaf part to
        /// curr in document order. A multipart/alternative message therefore yields both its plain
        /// and HTML bodies joined together. A null list returns curr unchanged.
        /// </summary>
        private string GetNestedBodyParts(IList<MessagePart> part, string curr)
        {
            string body = curr;
            // The recursion stops here when a message has no parts at all.
            if (part is null)
            {
                return body;
            }
            else
            {
                foreach (var parts in part)
                {
                    if (parts.Parts is null)
                    {
                        // Only leaf parts with body data contribute; leaves with no data, such as
                        // those whose content is only referenced by an attachment ID, add nothing.
                        if (parts.Body != null & parts.Body.Data != null)
                        {
                            string ss;
                            string mydecoded;
                            {
                                var withBlock = parts.Body;
                                string bodyData = withBlock.Data;
                                string decodedString = DecodeBase64String(ref bodyData);
                                withBlock.Data = bodyData;
                                mydecoded = decodedString;
                            }

                            ss = mydecoded;
                            body += ss;
                        }
                    }
                    else
                    {
                        // The running text is passed down and the returned text replaces it, so
                        // child output follows whatever earlier siblings added.
                        body = GetNestedBodyParts(parts.Parts, body);
                    }
                }

                return body;
            }
        }

        /// <summary>
        /// Loads the chosen employee into the text boxes; a selection index of -1 or an empty item
        /// value does nothing.
        /// </summary>
        private void ddlEmployee_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (ddlEmployee.SelectedIndex >= 0)
            {
                if (Operators.CompareString(((ListItem)ddlEmployee.SelectedItem).Value.ToString(), "", false) != 0)
                    LoadEmployee(((ListItem)ddlEmployee.SelectedItem).Value.ToString());
            }
        }

        /// <summary>
        /// Reads one employee by ID into the ID, email, user name, credentials and last-sync boxes
        /// that Connect and the sync methods read. When no row is found the boxes keep the values
        /// of the previously loaded employee and only a log line is added.
        /// </summary>
        private void LoadEmployee(string EmployeeID)
        {
            string strSQL;
            var cmdCustomer = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader drCustomer;
            var conCustomer = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            try
            {
                if (Operators.CompareString(EmployeeID, "", false) != 0)
                {
                    conCustomer.Open();
                    cmdCustomer.Connection = conCustomer;
                    strSQL = "SELECT ID,Email,UserName,ISNULL(GoogleAPICredentials,'') AS GoogleAPICredentials,GoogleAPILastCalendarSync,GoogleAPILastEmailSync FROM Employee WHERE ID=@UserID";
                    // The ID string is converted to BigInt by the parameter when the query runs;
                    // text that is not a number causes an exception, which the catch below logs.
                    cmdCustomer.Parameters.Add(new SqlClient.SqlParameter("@UserID", SqlDbType.BigInt)).Value = EmployeeID;
                    cmdCustomer.CommandText = strSQL;
                    drCustomer = cmdCustomer.ExecuteReader();
                    if (drCustomer.Read())
                    {
                        txtID.Text = Conversions.ToString(drCustomer["ID"]);
                        txtEmail.Text = Conversions.ToString(drCustomer["Email"]);
                        txtUserName.Text = Conversions.ToString(drCustomer["UserName"]);
                        txtCredentials.Text = Conversions.ToString(drCustomer["GoogleAPICredentials"]);
                        // A NULL last-sync time shows as an empty box rather than failing the
                        // string conversion.
                        if (drCustomer["GoogleAPILastCalendarSync"] != DBNull.Value)
                            txtLastCalendarSync.Text = Conversions.ToString(drCustomer["GoogleAPILastCalendarSync"]);
                        else
                        {
                            txtLastCalendarSync.Text = "";
                        }

                        if (drCustomer["GoogleAPILastEmailSync"] != DBNull.Value)
                            txtLastEmailSync.Text = Conversions.ToString(drCustomer["GoogleAPILastEmailSync"]);
                        else
                        {
                            txtLastEmailSync.Text = "";
                        }

                        txtResults.Text = txtResults.Text + "\r\nEmployee Loaded: " + ddlEmployee.Text;
                    }
                    else
                    {
                        txtResults.Text = txtResults.Text + "\r\nNo Employee Found in Database";
                    }

                    drCustomer.Close();
                }
                else
                {
                    txtResults.Text = txtResults.Text + "\r\nNo Employee Selected";
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var EX = ex;
                txtResults.Text = txtResults.Text + "\r\n" + EX.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                conCustomer.Close();
            }
        }

        /// <summary>
        /// Pulls changed times from existing events first and then pushes new contacts, so events
        /// created in this click are not read back until a later sync. The last calendar sync time
        /// is stamped only when the push succeeds, whatever the pull returned.
        /// </summary>
        private void btnSycnCalendar_Click(object sender, EventArgs e)
        {
            if (Connect())
            {
                // Only a failed pull is reported; a successful one logs its own summary inside
                // UpdateEventsFromGoogle.
                if (UpdateEventsFromGoogle())
                {
                }
                else
                {
                    txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " ERROR Updating Calendar Events";
                }

                if (SendNewEventsToGoogle())
                    UpdateLastSyncCalendar(txtID.Text);
                else
                    txtResults.Text = txtResults.Text + "\r\n" + Conversions.ToString(DateAndTime.Now) + " ERROR Sending Calendar Events";
            }
            else
            {
                txtResults.Text = txtResults.Text + "\r\nError Connecting";
            }
        }

        /// <summary>
        /// Sets GoogleAPILastCalendarSync to the database server's current time for the given
        /// employee; an empty ID does nothing, and errors are logged.
        /// </summary>
        private void UpdateLastSyncCalendar(string EmployeeID)
        {
            string strSQL;
            var cmdUpdate = new SqlClient.SqlCommand();
            var conUpdate = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            try
            {
                if (Operators.CompareString(EmployeeID, "", false) != 0)
                {
                    conUpdate.Open();
                    cmdUpdate.Connection = conUpdate;
                    // GETDATE() uses the server's clock, not the client's; LoadEmployee shows the
                    // stored value the next time the employee is loaded.
                    strSQL = "UPDATE Employee Set GoogleAPILastCalendarSync=GETDATE() WHERE ID=@UserID";
                    cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@UserID", SqlDbType.BigInt)).Value = EmployeeID;
                    cmdUpdate.CommandText = strSQL;
                    cmdUpdate.ExecuteScalar();
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var EX = ex;
                txtResults.Text = txtResults.Text + "\r\n" + EX.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                conUpdate.Close();
            }
        }

        /// <summary>
        /// Sets GoogleAPILastEmailSync to the database server's current time for the given
        /// employee; an empty ID does nothing, and errors are logged.
        /// </summary>
        private void UpdateLastSyncEmail(string EmployeeID)
        {
            string strSQL;
            var cmdUpdate = new SqlClient.SqlCommand();
            var conUpdate = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            try
            {
                if (Operators.CompareString(EmployeeID, "", false) != 0)
                {
                    conUpdate.Open();
                    cmdUpdate.Connection = conUpdate;
                    // ExecuteScalar is used for an UPDATE that returns no result set, so its
                    // return value is ignored.
                    strSQL = "UPDATE Employee Set GoogleAPILastEmailSync=GETDATE() WHERE ID=@UserID";
                    cmdUpdate.Parameters.Add(new SqlClient.SqlParameter("@UserID", SqlDbType.BigInt)).Value = EmployeeID;
                    cmdUpdate.CommandText = strSQL;
                    cmdUpdate.ExecuteScalar();
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var EX = ex;
                txtResults.Text = txtResults.Text + "\r\n" + EX.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                conUpdate.Close();
            }
        }
    }
}
