/*
 * Imports Gmail messages for a chosen date range and records each one as a customer contact row
 * against every active service contract whose client staff address appears in the message headers.
 * On load the form fills the employee list from the Employee table. The user then obtains a
 * GmailService in one of two ways: through the interactive Google authorization flow, cached per
 * signed-in user, or by writing an employee's stored token from the database into a FileDataStore
 * folder. Get Emails lists the mailbox named in the email box, fetches each message, pulls its
 * Date, From, To and Subject headers, decodes the body, shifts the internal timestamp and hands
 * everything to CreateClientContact. The service, credential and scopes are shared fields, so a
 * connect button must succeed before Get Emails can work.
 */
using Google.Apis.Auth.OAuth2;
using Google.Apis.Gmail.v1;
using Google.Apis.Gmail.v1.Data;
using Google.Apis.Services;
using Google.Apis.Util.Store;
using Microsoft.VisualBasic.CompilerServices;
using MsgPart = Google.Apis.Gmail.v1.Data.MessagePart;
using TextBox = System.Windows.Forms.TextBox;

namespace GUI
{
    public partial class GoogleEmailAPITest : global::System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills ddlEmployee with employees that are active, flagged by the OBDAVIOEmployee column
        /// and have stored Google credentials, sorted by UserName. Each entry is a ListItem
        /// carrying the user name as its text and the ID as its value, which btnConnectDB_Click
        /// later casts back to read the ID. Errors are shown in a message box rather than the
        /// results box, and the connection is closed in finally whether or not the read succeeded.
        /// </summary>
        private void LoadEmployees()
        {
            //declarations
            global::System.Data.SqlClient.SqlCommand dbCom = new();
            global::System.Data.SqlClient.SqlDataReader dataReader;
            var argconn = new global::System.Data.SqlClient.SqlConnection(global::Logic.Database.ConnectionString);
            try
            {
                {
                    global::System.Windows.Forms.Cursor.Current = global::System.Windows.Forms.Cursors.WaitCursor;
                    // Clearing first means a second call replaces the list instead of appending
                    // duplicates.
                    ddlEmployee.Items.Clear();
                    dbCom.Connection = argconn;
                    argconn.Open();
                    // ISNULL maps NULL values before comparing: a NULL Inactive counts as active,
                    // a NULL OBDAVIOEmployee excludes the row, and NULL credentials become an
                    // empty string and also exclude it.
                    dbCom.CommandText = "SELECT ID,UserName,Email FROM Employee WHERE ISNULL(Inactive,0)=0 AND ISNULL(OBDAVIOEmployee,0)=1 AND ISNULL(GoogleAPICredentials,'') <>'' ORDER BY UserName";
                    dataReader = dbCom.ExecuteReader();
                    while (dataReader.Read())
                    {
                        // Conversions.ToInteger throws if an ID does not fit in a 32-bit integer;
                        // the catch then reports it and the list stays partly filled.
                        ddlEmployee.Items.Add(new ListItem(Conversions.ToString(dataReader["UserName"]), Conversions.ToInteger(dataReader["ID"])));
                    }

                    dataReader.Close();
                    global::System.Windows.Forms.Cursor.Current = global::System.Windows.Forms.Cursors.Default;
                }
            }
            catch (global::System.Exception ex)
            {
                // The Visual Basic error state is set and cleared around the report, so it
                // reflects this exception only while it is being handled.
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                _ = global::System.Windows.Forms.MessageBox.Show(Exc.ToString());
                ProjectData.ClearProjectError();
            }
            finally
            {
                argconn.Close();
            }

        }

        /// <summary>
        /// Load is hooked here so LoadEmployees runs when the form first shows, after
        /// InitializeComponent has created ddlEmployee. Scopes requests read-only Gmail access and
        /// is passed to the broker by both connect handlers.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public GoogleEmailAPITest() : base()
        {
            Load += GoogleEmailAPITest_Load;
            Scopes = new string[] { GmailService.Scope.GmailReadonly };
            // Only btnConnectDB_Click uses ApplicationName; btnConnect_Click gives the service
            // initializer its own name.
            ApplicationName = "Google GMail API .NET Quickstart";

            // This call is required by the Windows Form Designer.
            InitializeComponent();

        }

        /// <summary>
        /// service is null until one of the connect handlers succeeds; btnGetEmails_Click and every
        /// per-message request go through it.
        /// </summary>
        private GmailService service;
        private string[] Scopes;
        private string ApplicationName;
        /// <summary>
        /// Replaced on each connect and handed to the service initializer, which uses it to
        /// authorize each Gmail request.
        /// </summary>
        private UserCredential credential;

        private void btnResetPerms_Click(object sender, global::System.EventArgs e)
        {
            // This folder name matches the one btnConnect_Click uses, which adds a trailing
            // "2" and is relative to the working directory.
            var credPath = "token.json.email." + global::Logic.User.current.username + "2";
            // Deleting the folder recursively removes the cached token for the signed-in user, so
            // the next Connect has nothing stored and starts the browser authorization again.
            // Nothing happens when the folder is absent.
            if (global::System.IO.Directory.Exists(credPath))
                global::System.IO.Directory.Delete(credPath, true);
        }

        private void btnConnect_Click(object sender, global::System.EventArgs e)
        {
            try
            {
                // credentials.json is opened relative to the working directory; if it is missing,
                // the FileStream throws and the message goes to the results box.
                using (var stream = new global::System.IO.FileStream("credentials.json", global::System.IO.FileMode.Open, global::System.IO.FileAccess.Read))
                {
                    // The file token.json stores the user's access and refresh tokens, and is created
                    // automatically when the authorization flow completes for the first time.
                    var credPath = "token.json.email." + global::Logic.User.current.username + "2";
                    // Passing true makes FileDataStore treat credPath as a path of its own rather
                    // than a folder under the application data directory. The fixed key "user"
                    // means the folder holds one token. Reading .Result blocks the UI thread until
                    // authorization completes, including any browser sign-in on first use.
                    credential = GoogleWebAuthorizationBroker.AuthorizeAsync(GoogleClientSecrets.FromStream(stream).Secrets, Scopes, "user", global::System.Threading.CancellationToken.None, new FileDataStore(credPath, true), null)
                        .Result;
                    TextBox _with1 = txtResults;
                    _with1.Text = _with1.Text + "\r\n" + "Credential file saved to: " + credPath;
                }

                // Create Gmail API service.
                var gInit = new BaseClientService.Initializer();
                // The credential is the service's HTTP client initializer, so every request made
                // through service is authorized with it.
                gInit.HttpClientInitializer = credential;
                gInit.ApplicationName = "VB.NET GMail Sample";
                service = new GmailService(gInit);
            }
            catch (global::System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                TextBox _with2 = txtResults;
                _with2.Text = _with2.Text + "\r\n" + Exc.ToString();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Lists messages for the mailbox in txtEmail between the two picked dates, spam and trash
        /// included, and passes each one to CreateClientContact. If neither connect handler has set
        /// service, the first call throws and the exception text lands in the results box.
        /// </summary>
        private void btnGetEmails_Click(object sender, global::System.EventArgs e)
        {
            try
            {
                // Clearing first means each run shows only its own listing; errors from
                // CreateClientContact are appended to the same box.
                txtResults.Text = "";
                // The text of txtEmail is sent as the userId, so the authorized account must be
                // able to read that mailbox.
                UsersResource.MessagesResource.ListRequest request = service.Users.Messages.List(txtEmail.Text);
                request.IncludeSpamTrash = true;
                // .Date drops the time part of both picker values; each date is then turned into
                // text by Conversions.ToString and placed in a Gmail search query of the form
                // after:X before:Y.
                request.Q = "after:" + Conversions.ToString(dtStart.Value.Date) + " before:" + Conversions.ToString(dtEnd.Value.Date);

                // One Execute call returns a single page of message IDs; no further page is
                // requested here.
                var results = request.Execute();
                TextBox _with3 = txtResults;
                _with3.Text = _with3.Text + "\r\n" + "Emails:";
                // A null response and a response without a Messages list both mean the query
                // matched nothing.
                if (results is null)
                {
                    TextBox _with4 = txtResults;
                    _with4.Text = _with4.Text + "\r\n" + "No Emails found.";
                }
                else if (results.Messages is null)
                {
                    TextBox _with5 = txtResults;
                    _with5.Text = _with5.Text + "\r\n" + "No Emails found.";
                }
                else
                {

                    // loop through the messages and get our details we want
                    foreach (Message message in results.Messages)
                    {
                        string strFrom = "";
                        string strTo = "";
                        string strDate = "";
                        string strSubject = "";
                        string strBody = "";
                        // List results carry only IDs, so each message is fetched again with its
                        // own request to get its headers, labels, internal date and body.
                        var prtMessage = service.Users.Messages.Get(txtEmail.Text, message.Id).Execute();
                        // Header names are matched with a binary, case-sensitive compare, so only
                        // the exact spellings Date, From, To and Subject are picked up; a repeated
                        // header keeps its last value, and a missing one stays an empty string.
                        foreach (MessagePartHeader MessageHeader in prtMessage.Payload.Headers)
                        {
                            if (Operators.CompareString(MessageHeader.Name, "Date", false) == 0)
                                strDate = MessageHeader.Value;
                            else if (Operators.CompareString(MessageHeader.Name, "From", false) == 0)
                                strFrom = MessageHeader.Value;
                            else if (Operators.CompareString(MessageHeader.Name, "To", false) == 0)
                                strTo = MessageHeader.Value;
                            else if (Operators.CompareString(MessageHeader.Name, "Subject", false) == 0)
                                strSubject = MessageHeader.Value;
                        }


                        // A single-part message keeps its text in Payload.Body, while a multipart
                        // one has Parts and is walked recursively. When Parts is null and the body
                        // has no data, the else branch passes null and strBody stays empty.
                        if (prtMessage.Payload.Parts is null & prtMessage.Payload.Body?.Data is not null)
                        {
                            string argData = prtMessage.Payload.Body.Data;
                            strBody = DecodeBase64String(ref argData);
                            // DecodeBase64String takes the data by ref but never reassigns it, so
                            // this write-back stores the same string.
                            prtMessage.Payload.Body.Data = argData;
                        }
                        else
                        {
                            strBody = GetNestedBodyParts(prtMessage.Payload.Parts, "");
                        }

                        TextBox _with6 = txtResults;
                        // Each message is printed as a separator line with its first label ID
                        // appended directly after it, then a line with the ID, Date header, From
                        // and Subject.
                        _with6.Text = _with6.Text + "\r\n" + "++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++";
                        TextBox _with7 = txtResults;
                        _with7.Text = _with7.Text + (prtMessage.LabelIds is not null && prtMessage.LabelIds.Count > 0 ? prtMessage.LabelIds[0] : "");
                        TextBox _with8 = txtResults;
                        _with8.Text = _with8.Text + "\r\n" + message.Id + " - " + strDate + " - " + strFrom + " - " + strSubject;

                        // InternalDate is milliseconds since the Unix epoch;
                        // FromUnixTimeMilliseconds gives a zero offset, so newDate holds the UTC
                        // clock time. .Value throws if InternalDate is null.
                        var newDate = global::System.DateTimeOffset.FromUnixTimeMilliseconds(prtMessage.InternalDate.Value).DateTime;
                        // A fixed five hours is subtracted with no daylight-saving adjustment, so
                        // a message stamped 15:00 UTC is stored as 10:00 all year.
                        var estDate = newDate - new global::System.TimeSpan(5, 0, 0);
                        // A message carrying the SENT label is recorded as SEND, and every other
                        // message, including spam and trash, is recorded as RECEIVE. A message
                        // without labels is recorded as RECEIVE.
                        if (prtMessage.LabelIds is not null && prtMessage.LabelIds.Contains("SENT"))
                        {
                            // The direction chosen here decides which header CreateClientContact
                            // matches against client staff addresses: To for SEND, From for
                            // RECEIVE.
                            CreateClientContact(message.Id, strFrom, strTo, estDate, strSubject, strBody, "SEND");
                        }
                        else
                        {
                            CreateClientContact(message.Id, strFrom, strTo, estDate, strSubject, strBody, "RECEIVE");
                        }
                    }
                }
            }
            catch (global::System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                TextBox _with9 = txtResults;
                _with9.Text = _with9.Text + "\r\n" + Exc.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
            }
        }

        /// <summary>
        /// Inserts one CustomerContact row for each active service contract with a client staff
        /// member whose address occurs in the relevant header, unless this Gmail ID is already
        /// stored with Source GMAIL. Nothing is written when the ID, To or From is empty. Failures
        /// are appended with a timestamp to the results box, and both connections are closed in
        /// finally.
        /// </summary>
        private void CreateClientContact(string mID, string mFrom, string mTo, global::System.DateTime mdate, string mSubject, string mBody, string SendReceive)
        {
            string strSQL;
            global::System.Data.SqlClient.SqlCommand dbCom = new();
            global::System.Data.SqlClient.SqlCommand dbComInsert = new();
            // Two connections are needed because the reader on con stays open while the inserts
            // run; a SqlConnection without multiple active result sets cannot run another command
            // while a reader is open on it.
            var con = new global::System.Data.SqlClient.SqlConnection(global::Logic.Database.ConnectionString);
            var conInsert = new global::System.Data.SqlClient.SqlConnection(global::Logic.Database.ConnectionString);
            try
            {
                // check for matching email in ClientStaff
                con.Open();
                conInsert.Open();
                dbCom.Connection = con;
                dbComInsert.Connection = conInsert;
                // ContractID starts as a placeholder and is overwritten for each matching
                // contract; every other insert value is the same for all rows of one message.
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@ContractID", global::System.Data.SqlDbType.BigInt)).Value = 0;
                // The contact is attributed to the application's signed-in user, whichever
                // employee is selected in ddlEmployee.
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@EmployeeID", global::System.Data.SqlDbType.BigInt)).Value = global::Logic.User.current.id;
                // StartTime and EndTime both get the shifted message time, so each contact has
                // zero length.
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@StartTime", global::System.Data.SqlDbType.DateTime)).Value = mdate;
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@EndTime", global::System.Data.SqlDbType.DateTime)).Value = mdate;
                // TravelTime, ContactTypeID, Status and Source are the same fixed values for every
                // row this method writes; Source GMAIL is also the value the duplicate check
                // filters on.
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@TravelTime", global::System.Data.SqlDbType.Float)).Value = 0;
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@ContactTypeID", global::System.Data.SqlDbType.BigInt)).Value = 4;
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@ShortDescription", global::System.Data.SqlDbType.VarChar)).Value = mSubject;
                // The stored description starts with the From and To headers on their own lines,
                // followed by the decoded body.
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@Description", global::System.Data.SqlDbType.VarChar)).Value = "From: " + mFrom + "\r\nTo: " + mTo + "\r\n" + mBody;
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@Location", global::System.Data.SqlDbType.VarChar)).Value = "";
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@Status", global::System.Data.SqlDbType.VarChar)).Value = "Closed";
                // @EnteredBy fills both EnteredBy and EditedBy in the insert, and GETDATE() fills
                // both timestamps.
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@EnteredBy", global::System.Data.SqlDbType.VarChar)).Value = global::Logic.User.current.username;
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@Source", global::System.Data.SqlDbType.VarChar)).Value = "GMAIL";
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@GoogleMailID", global::System.Data.SqlDbType.VarChar)).Value = mID;
                dbComInsert.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@SendReceive", global::System.Data.SqlDbType.VarChar)).Value = SendReceive;
                // The non-short-circuit & evaluates all three comparisons; all three values must
                // be non-empty before any lookup or insert runs.
                if (Operators.CompareString(mID, "", false) != 0 & Operators.CompareString(mTo, "", false) != 0 & Operators.CompareString(mFrom, "", false) != 0)
                {
                    // CHARINDEX matches when a staff address occurs anywhere inside the header
                    // text, so a header listing two addresses matches staff rows for either one.
                    // LEN>3 keeps blank or very short addresses from matching almost any header.
                    // Staff in category 5 are excluded, only active contracts count, and DISTINCT
                    // yields each contract once. The NOT IN subquery makes the query return no
                    // rows once this message ID has been stored from GMAIL.
                    strSQL = "SELECT DISTINCT ServiceContract.ID FROM ClientStaff LEFT JOIN ServiceContract ON ClientStaff.ContractID=ServiceContract.ID " +
                    "WHERE CHARINDEX(ClientStaff.Email,@EmailList)>0 " +
                    "AND LEN(ClientStaff.Email)>3 " +
                    "AND ClientStaff.CategoryID<>@ClientStaffOBDAVIOCategoryID " +
                    "AND ServiceContract.Status='Active' " +
                    "AND NOT @GoogleID IN (SELECT GoogleMailID FROM CustomerContact WHERE NOT GoogleMailID IS NULL AND ISNULL(Source,'')='GMAIL') " +
                    "AND ISNULL(ServiceContract.ID,0)>0 " +
                    "ORDER BY ServiceContract.ID";
                    // For a sent message the recipients identify the client; for a received one
                    // the sender does.
                    if (Operators.CompareString(SendReceive, "SEND", false) == 0)
                    {
                        dbCom.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@EmailList", global::System.Data.SqlDbType.VarChar)).Value = mTo;
                    }
                    else
                    {
                        dbCom.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@EmailList", global::System.Data.SqlDbType.VarChar)).Value = mFrom;
                    }

                    dbCom.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@ClientStaffOBDAVIOCategoryID", global::System.Data.SqlDbType.BigInt)).Value = 5;
                    dbCom.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@GoogleID", global::System.Data.SqlDbType.VarChar)).Value = mID;
                    dbCom.CommandText = strSQL;
                    // The select runs once before any insert, so the rows added in the loop below
                    // do not affect which contracts it returns.
                    var r = dbCom.ExecuteReader();

                    // add all records to database
                    while (r.Read())
                    {
                        {
                            var withBlock = dbComInsert.Parameters;
                            // Only ContractID changes between iterations; the same command text is
                            // rebuilt each time, and @EnteredBy appears twice in VALUES but is
                            // bound by its single parameter.
                            withBlock["@ContractID"].Value = r["ID"];
                            strSQL = "INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, TravelTime, " +
                                "ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate, Source, GoogleMailID, SendReceive)";
                            strSQL += " VALUES (" +
                            "@ContractID, @EmployeeID, @StartTime, " +
                            "@EndTime, @TravelTime, @ContactTypeID, @ShortDescription, @Description, @Location, @Status, @EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @Source, @GoogleMailID, @SendReceive)";
                            dbComInsert.CommandText = strSQL;
                            dbComInsert.ExecuteNonQuery();
                        }
                    }

                    r.Close();
                }
            }
            catch (global::System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                TextBox _with10 = txtResults;
                _with10.Text = _with10.Text + "\r\n" + Conversions.ToString(global::Microsoft.VisualBasic.DateAndTime.Now) + " - " + Exc.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                con.Close();
                conInsert.Close();
            }
        }

        /// <summary>
        /// Stores a received message once in GmailData if its From header contains any client staff
        /// address, then links it to the contract of every matching staff row. A single command is
        /// reused for all three statements, so parameters accumulate and later statements can still
        /// use EmailList and GoogleID added for the count.
        /// </summary>
        private void SaveEmailReceived(string mID, string mFrom, string mTo, global::System.DateTime mdate, string mSubject, string mBody)
        {
            string strSQL;
            global::System.Data.SqlClient.SqlCommand dbCom = new();
            var con = new global::System.Data.SqlClient.SqlConnection(global::Logic.Database.ConnectionString);
            try
            {
                // check for matching email in ClientStaff
                con.Open();
                dbCom.Connection = con;
                if (Operators.CompareString(mID, "", false) != 0 & Operators.CompareString(mTo, "", false) != 0 & Operators.CompareString(mFrom, "", false) != 0)
                {
                    // The count is zero both when no staff address matches and when GoogleID is
                    // already in GmailData, so a repeated run stores nothing new for the same ID.
                    strSQL = "SELECT ISNULL(COUNT(ID),0) FROM ClientStaff WHERE CHARINDEX(Email,@EmailList)>0 AND LEN(Email)>3 AND NOT @GoogleID IN (SELECT GoogleID FROM GmailData)";
                    dbCom.CommandText = strSQL;
                    dbCom.Parameters.AddWithValue("EmailList", mFrom);
                    dbCom.Parameters.AddWithValue("GoogleID", mID);
                    // The scalar count is converted to text and passed to JR.GetValue, and the
                    // result must be above zero to continue.
                    if (JR.GetValue(Conversions.ToString(dbCom.ExecuteScalar())) > 0.0)
                    {
                        // The batch inserts the row and then selects SCOPE_IDENTITY(), so
                        // ExecuteScalar returns the identity of the row just inserted.
                        strSQL = "INSERT INTO GmailData (GoogleID,EmailFrom,EmailTo,EmailDate,EmailSubject,EmailBody,DateEntered,SentReceived) VALUES (@GoogleID,@EmailFrom,@EmailTo,@EmailDate,@EmailSubject,@EmailBody,GETDATE(),@SentReceived);SELECT scope_identity();";
                        dbCom.CommandText = strSQL;
                        dbCom.Parameters.AddWithValue("EmailFrom", mFrom);
                        dbCom.Parameters.AddWithValue("EmailTo", mTo);
                        dbCom.Parameters.AddWithValue("EmailDate", mdate);
                        dbCom.Parameters.AddWithValue("EmailSubject", mSubject);
                        dbCom.Parameters.AddWithValue("EmailBody", mBody);
                        dbCom.Parameters.AddWithValue("SentReceived", "RECEIVED");
                        // The identity is converted to a long; a value of zero or less skips the
                        // link step.
                        var intgmailID = Conversions.ToLong(dbCom.ExecuteScalar());
                        if (intgmailID > 0L)
                        {
                            // The link rows come from every ClientStaff row whose address matches,
                            // with no filter on contract status or staff category, one row per
                            // distinct ContractID.
                            strSQL = "INSERT INTO GmailDataSCLink (GmailDataID,ServiceContractID,EnteredDate) SELECT DISTINCT @ID, ContractID, GETDATE() FROM ClientStaff WHERE CHARINDEX(Email,@EmailList)>0 AND LEN(Email)>3";
                            dbCom.CommandText = strSQL;
                            dbCom.Parameters.AddWithValue("ID", intgmailID);
                            dbCom.ExecuteNonQuery();
                        }
                    }
                }
            }
            catch (global::System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                TextBox _with11 = txtResults;
                _with11.Text = _with11.Text + "\r\n" + Conversions.ToString(global::Microsoft.VisualBasic.DateAndTime.Now) + " - " + Exc.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                con.Close();
            }
        }

        /// <summary>
        /// Follows the same steps as SaveEmailReceived, but matches client staff against the To
        /// header and records the direction as SENT.
        /// </summary>
        private void SaveEmailSent(string mID, string mFrom, string mTo, global::System.DateTime mdate, string mSubject, string mBody)
        {
            string strSQL;
            global::System.Data.SqlClient.SqlCommand dbCom = new();
            var con = new global::System.Data.SqlClient.SqlConnection(global::Logic.Database.ConnectionString);
            try
            {
                // check for matching email in ClientStaff
                con.Open();
                dbCom.Connection = con;
                if (Operators.CompareString(mID, "", false) != 0 & Operators.CompareString(mTo, "", false) != 0 & Operators.CompareString(mFrom, "", false) != 0)
                {
                    strSQL = "SELECT ISNULL(COUNT(ID),0) FROM ClientStaff WHERE CHARINDEX(Email,@EmailList)>0 AND LEN(Email)>3 AND NOT @GoogleID IN (SELECT GoogleID FROM GmailData)";
                    dbCom.CommandText = strSQL;
                    // The To header is the match list here, so a sent message qualifies when any
                    // recipient is client staff.
                    dbCom.Parameters.AddWithValue("EmailList", mTo);
                    dbCom.Parameters.AddWithValue("GoogleID", mID);
                    if (JR.GetValue(Conversions.ToString(dbCom.ExecuteScalar())) > 0.0)
                    {
                        strSQL = "INSERT INTO GmailData (GoogleID,EmailFrom,EmailTo,EmailDate,EmailSubject,EmailBody,DateEntered,SentReceived) VALUES (@GoogleID,@EmailFrom,@EmailTo,@EmailDate,@EmailSubject,@EmailBody,GETDATE(),@SentReceived);SELECT scope_identity();";
                        dbCom.CommandText = strSQL;
                        dbCom.Parameters.AddWithValue("EmailFrom", mFrom);
                        dbCom.Parameters.AddWithValue("EmailTo", mTo);
                        dbCom.Parameters.AddWithValue("EmailDate", mdate);
                        dbCom.Parameters.AddWithValue("EmailSubject", mSubject);
                        dbCom.Parameters.AddWithValue("EmailBody", mBody);
                        dbCom.Parameters.AddWithValue("SentReceived", "SENT");
                        var intgmailID = Conversions.ToLong(dbCom.ExecuteScalar());
                        if (intgmailID > 0L)
                        {
                            strSQL = "INSERT INTO GmailDataSCLink (GmailDataID,ServiceContractID,EnteredDate) SELECT DISTINCT @ID, ContractID, GETDATE() FROM ClientStaff WHERE CHARINDEX(Email,@EmailList)>0 AND LEN(Email)>3";
                            dbCom.CommandText = strSQL;
                            dbCom.Parameters.AddWithValue("ID", intgmailID);
                            dbCom.ExecuteNonQuery();
                        }
                    }
                }
            }
            catch (global::System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                TextBox _with12 = txtResults;
                _with12.Text = _with12.Text + "\r\n" + Conversions.ToString(global::Microsoft.VisualBasic.DateAndTime.Now) + " - " + Exc.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                con.Close();
            }
        }

        /// <summary>
        /// Gmail returns body data as URL-safe base64, where '-' and '_' stand for '+' and '/'.
        /// Mapping them back lets Convert.FromBase64String read the data. No padding is added, so
        /// data whose length is not a multiple of four makes FromBase64String throw, and the
        /// exception reaches the caller's catch. s is only read.
        /// </summary>
        private string DecodeBase64String(ref string s)
        {
            string strL9;
            // convert from URL safe to normal base64
            var strL = s.Replace("-", "+");
            strL = strL.Replace("_", "/");

            // decode
            byte[] data = global::System.Convert.FromBase64String(strL);
            // The bytes are read as UTF-8 whatever charset the part declares.
            strL9 = global::System.Text.Encoding.UTF8.GetString(data);
            return strL9;
        }

        /// <summary>
        /// Appends the decoded text of leaf parts to curr. When a part has children, that subtree
        /// is read in place and the sibling parts after it are read as well. A leaf with no body
        /// data is skipped.
        /// </summary>
        private string GetNestedBodyParts(global::System.Collections.Generic.IList<MsgPart> part, string curr)
        {
            // init body
            string decoded;
            // curr holds the text collected so far, so a recursive call continues appending where
            // its parent left off.
            string strL = curr;
            // A null list returns curr unchanged; btnGetEmails_Click relies on this when a message
            // has neither parts nor body data.
            if (part is null)
                return strL;
            else
            {
                foreach (MsgPart parts in part)
                {
                    // Only leaf parts are decoded; a part with children is just descended into.
                    if (parts.Parts is null)
                    {
                        // Every leaf with inline data is appended whatever its MIME type, so a
                        // message with plain and HTML alternatives yields both texts one after the
                        // other.
                        if (parts.Body is not null & parts.Body.Data is not null)
                        {
                            string bodyData = parts.Body.Data;
                            decoded = DecodeBase64String(ref bodyData);
                            parts.Body.Data = bodyData;
                            strL += decoded;
                        }
                    }
                    else
                    {
                        // The returned string replaces strL, so text is collected depth-first in
                        // document order: for parts [A, container{B, C}, D] the result is A+B+C+D.
                        strL = GetNestedBodyParts(parts.Parts, strL);
                    }
                }

                return strL;
            }
        }

        private void GoogleEmailAPITest_Load(object sender, global::System.EventArgs e)
        {
            // Runs through the Load handler hooked in the constructor, so the list is filled
            // before the user can pick an employee.
            LoadEmployees();
        }

        /// <summary>
        /// Connects as the employee chosen in ddlEmployee using the token stored for them in the
        /// database instead of a browser sign-in. It rebuilds the folder token.json.&lt;name&gt;,
        /// writes the stored text into the file FileDataStore reads for the key "user", then
        /// authorizes from that folder and builds the service. The old folder is removed first so
        /// no earlier token is read, and the file must exist before AuthorizeAsync reads the store.
        /// </summary>
        private void btnConnectDB_Click(object sender, global::System.EventArgs e)
        {
            try
            {
                // An empty ddlEmployee.Text means nothing is typed or selected, and the handler
                // only reports it.
                if (Operators.CompareString(ddlEmployee.Text, "", false) != 0)
                {
                    var credPath = "token.json." + ddlEmployee.Text;
                    var strEmployeeCredentials = "";
                    // FileDataStore names each entry after the stored type's full name and the
                    // key, so this is the path it reads for the TokenResponse of the key "user".
                    var targetPath = credPath + @"\Google.Apis.Auth.OAuth2.Responses.TokenResponse-user";

                    // delete existing folder/subfolder and file if exists
                    if (global::System.IO.Directory.Exists(credPath))
                        global::System.IO.Directory.Delete(credPath, true);
                    if (global::System.IO.File.Exists(targetPath))
                        global::System.IO.File.Delete(targetPath);

                    // get credentials from DB
                    {
                        global::System.Data.SqlClient.SqlCommand dbCom = new();
                        var argconn = new global::System.Data.SqlClient.SqlConnection(global::Logic.Database.ConnectionString);
                        try
                        {
                            argconn.Open();
                            dbCom.Connection = argconn;
                            // ISNULL returns an empty string for a NULL credential value.
                            string strSQL = "SELECT ISNULL(GoogleAPICredentials,'') AS GoogleAPICredentials FROM Employee WHERE ID=@UserID";
                            // A typed employee name that is not in the list leaves SelectedItem
                            // null; reading its Value then throws into the catch below, which ends the connect.
                            dbCom.Parameters.Add(new global::System.Data.SqlClient.SqlParameter("@UserID", global::System.Data.SqlDbType.BigInt)).Value = ((ListItem)ddlEmployee.SelectedItem).Value.ToString();
                            dbCom.CommandText = strSQL;
                            strEmployeeCredentials = Conversions.ToString(dbCom.ExecuteScalar());
                        }
                        catch (global::System.Exception ex)
                        {
                            ProjectData.SetProjectError(ex);
                            global::System.Exception Exc = ex;
                            TextBox _with13 = txtResults;
                            _with13.Text = _with13.Text + "\r\n" + Conversions.ToString(global::Microsoft.VisualBasic.DateAndTime.Now) + " - " + Exc.ToString();
                            ProjectData.ClearProjectError();
                            // Returning here skips writing the file and authorizing; finally still
                            // closes the connection.
                            return;
                        }
                        finally
                        {
                            argconn.Close();
                        }
                    }

                    // create new folder/subfolder and file
                    My.MyProject.Computer.FileSystem.CreateDirectory(credPath);
                    // Append mode adds nothing extra here because the folder was just recreated
                    // empty; WriteLine adds a line break after the stored text.
                    using (global::System.IO.StreamWriter outQuery = new global::System.IO.StreamWriter(targetPath, true))
                    {
                        outQuery.WriteLine(strEmployeeCredentials);
                    }

                    // connect to email API using file
                    using (var stream = new global::System.IO.FileStream("credentials.json", global::System.IO.FileMode.Open, global::System.IO.FileAccess.Read))
                    {
                        // With the token file in place, the broker can use the stored token
                        // instead of starting a browser sign-in. Reading .Result blocks the UI
                        // thread until authorization completes.
                        credential = GoogleWebAuthorizationBroker.AuthorizeAsync(GoogleClientSecrets.FromStream(stream).Secrets, Scopes, "user", global::System.Threading.CancellationToken.None, new FileDataStore(credPath, true), null)
                            .Result;
                        TextBox _with14 = txtResults;
                        _with14.Text = _with14.Text + "\r\n" + "Credentials opened from DB";
                    }

                    // Create Gmail API service.
                    var gInit = new BaseClientService.Initializer();
                    gInit.HttpClientInitializer = credential;
                    gInit.ApplicationName = ApplicationName;
                    // Replaces any service created earlier, so Get Emails then reads mail with
                    // this employee's credential.
                    service = new GmailService(gInit);
                }
                else
                {
                    TextBox _with15 = txtResults;
                    _with15.Text = _with15.Text + "\r\n" + "No Employee Selected";
                }
            }
            catch (global::System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                global::System.Exception Exc = ex;
                TextBox _with16 = txtResults;
                _with16.Text = _with16.Text + "\r\n" + Exc.ToString();
                ProjectData.ClearProjectError();
            }
        }
    }
}
