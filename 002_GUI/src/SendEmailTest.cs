/*
 * Sends queued email rows from the database, either one message per row or many rows merged into
 * one message per recipient and sender, and writes each outcome back to the queue table.
 * SendAllEmails reads company settings and the pending rows, then calls SendEmailWithAttachment
 * for every message it builds. SendEmailWithAttachment reports the outcome as the string "Success"
 * or as the exception text, and every caller checks that string to decide how to mark the rows.
 * Button1 sends one test message, and Button2 runs the whole queue.
 */
namespace GUI
{
    using System;
    using System.Data.SqlClient;
    using System.IO;
    using Logic;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Windows.Forms;
    using System.Net;
    using System.Net.Mail;
    using System.Linq;
    public partial class SendEmailTest : System.Windows.Forms.Form
    {
        /// <summary>
        /// Goes up by one for each message SendAllEmails attempts, whether or not the send
        /// succeeds, so a merged batch of several rows counts once.
        /// </summary>
        public long Count_Emails;
        /// <summary>
        /// Load is hooked before InitializeComponent runs. InitializeComponent assigns Button1 and
        /// Button2 through their properties, and those setters attach the click handlers.
        /// </summary>
        public SendEmailTest()
        {
            this.Load += new System.EventHandler(SendEmailTest_Load);
            this.Count_Emails = 0L;
            this.InitializeComponent();
        }

        private void SendEmailTest_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Builds and sends one HTML message over an SSL SMTP connection. It never throws: it
        /// returns "Success", or the full exception text when any step fails, including a bad
        /// address, a missing attachment file or a non-numeric port.
        /// </summary>
        public string SendEmailWithAttachment(string strEmailHost, string strEmailHostPort, string strEmailFrom, string strEmailFromName, string strEmailFromPW, string strEmailTo, string strSubject, string strBody, string AttachLocation)
        {
            System.Net.Mail.Attachment attachment = null;
            MailMessage message = null;
            string result = "";

            try
            {
               message = new MailMessage();
                // An empty AttachLocation means no attachment. Otherwise the file is opened here,
                // before any address is parsed, so a missing file fails the whole call.
                if (!String.Equals(AttachLocation, "", StringComparison.OrdinalIgnoreCase))
                    attachment = new System.Net.Mail.Attachment(AttachLocation);
                // Commas and semicolons both separate recipients. For example "a@x, b@y;" splits
                // into "a@x", " b@y" and "", giving two trimmed addresses, and the empty piece is
                // skipped.
                strEmailTo = strEmailTo.Replace(",", ";");
                string[] EmailAddresses = strEmailTo.Split(';');
                int lastIndex = EmailAddresses.Length - 1;
                for (int i = 0; i <= lastIndex; i++)
                {
                    if (!String.Equals(EmailAddresses[i].ToString().Trim(), "", StringComparison.OrdinalIgnoreCase))
                        message.To.Add(new MailAddress(EmailAddresses[i].ToString().Trim()));
                }

                message.From = new MailAddress(strEmailFrom, strEmailFromName);
                message.Subject = strSubject;
                message.Body = strBody;
                message.IsBodyHtml = true;
                if (!String.Equals(AttachLocation, "", StringComparison.OrdinalIgnoreCase))
                    message.Attachments.Add(attachment);
                // The port arrives as text. Conversions.ToInteger turns "587" into 587, and text
                // that is not a number throws into the catch below.
                SmtpClient smtpClient = new SmtpClient(strEmailHost, Conversions.ToInteger(strEmailHostPort));
                smtpClient.EnableSsl = true;
                smtpClient.UseDefaultCredentials = false;
                // Credentials are set only when both the sender address and the password are
                // non-empty. Otherwise the client sends with no credentials, because default
                // credentials are turned off just above.
                if (!String.Equals(strEmailFrom, "", StringComparison.OrdinalIgnoreCase) & !String.Equals(strEmailFromPW, "", StringComparison.OrdinalIgnoreCase))
                    smtpClient.Credentials = new NetworkCredential(strEmailFrom, strEmailFromPW);
                // This sets TLS 1.2 for the whole process through ServicePointManager, not only
                // for this client, and it must happen before Send opens the connection.
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12;
                smtpClient.Send(message);
                result = "Success";

            }
            catch (Exception ex2)
            {
                // The exception text becomes the return value, and SendAllEmails stores it in the
                // ErrorMessage column.
                ProjectData.SetProjectError(ex2);
                Exception projectError = ex2;
                result = projectError.ToString();
                ProjectData.ClearProjectError();
            }
            finally
            {
                // Both objects are released whether the send succeeded or failed, so the
                // attachment file is not left open.
                if (message != null)
                    message.Dispose();
                if (attachment != null)
                    attachment.Dispose();
            }
            return result;
        }

        /// <summary>
        /// Sends one test message with fixed values. The short port is turned to a string only
        /// because the method takes the port as text. The result is not used.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            string strEmailHost = "smtp.gmail.com";
            string strEmailFrom = "notifications@sender.example";
            string strEmailFromName = "notifications@sender.example";
            string strEmailFromPW = "<EMAIL_PASSWORD>";
            short strEmailHostPort = 25;
            string return_data = this.SendEmailWithAttachment(strEmailHost, Conversions.ToString((int)strEmailHostPort), strEmailFrom, strEmailFromName, strEmailFromPW, "test.recipient@sender.example", "TEST", "TEST", "");
        }

        /// <summary>
        /// Walks the unsent rows in recipient-then-ID order. A row whose subject matches one of the
        /// three special subjects, or that has an attachment name, is sent alone. A row with
        /// KeepSubject set is also sent alone. Every other row is added to a batch that is sent
        /// when the recipient or the sender changes. Any exception stops the run and is shown in a
        /// message box.
        /// </summary>
        public void SendAllEmails()
        {
            // Two connections are opened because the reader holds the first one for the whole
            // loop, while the UPDATE statements run on the second.
            SqlConnection sqlConnection = new SqlConnection(Logic.Database.ConnectionString);
            SqlConnection sqlConnection1 = new SqlConnection(Logic.Database.ConnectionString);
            SqlCommand sqlCommand1 = new SqlCommand();
            SqlCommand sqlCommand2 = new SqlCommand();
            string companyName = "";
            string emailTo = "";
            string batchEmailTo = "";
            string batchIds = "";
            string subject = "";
            string emailFooter = "";
            string emailBody = "";
            string emailFrom = "";
            string EmailFromPW = "";
            string emailFromName = "";
            string singleEmailSubject = "";
            string singleEmailBody = "";
            string dpqCompleteSubject = "";
            string servicesChangedSubject = "";
            string attachmentPath = "";
            string emailFrom2 = "";
            string emailHost = "";
            string emailPort = "";

            try
            {
                Cursor.Current = Cursors.WaitCursor;
                sqlConnection.Open();
                sqlConnection1.Open();
                sqlCommand1.Connection = sqlConnection;
                sqlCommand2.Connection = sqlConnection1;
                // Only the first Company row is read. If there is none, the host, port, footer and
                // special subjects stay empty, and every send then fails with its exception text.
                sqlCommand1.CommandText = "SELECT TOP 1 * FROM Company";
                SqlDataReader SR = sqlCommand1.ExecuteReader();
                if (SR.Read())
                {
                    companyName = Conversions.ToString(SR["Name"]);
                    emailFooter = Conversions.ToString(SR["AutomationServerEmailFooter"]);
                    dpqCompleteSubject = Conversions.ToString(SR["DPQCompleteEmailSubject"]);
                    servicesChangedSubject = Conversions.ToString(SR["emailContractServicesChangedSubject"]);
                    emailHost = Conversions.ToString(SR["AutomationServerEmailServer"]);
                    emailPort = Conversions.ToString(SR["AutomationServerEmailServerPort"]);
                }
                SR.Close();
                // The LEFT JOIN supplies the sender's password from CompanyEmails, matched on
                // EmailFrom. Ordering by EmailTo keeps one recipient's rows next to each other,
                // which the batching below depends on.
                sqlCommand1.CommandText = "SELECT A.ID, A.EmailFrom, A.EmailFromName, A.EmailTo, A.EmailSubject, A.EmailBody, ISNULL(A.EmailSent,0) AS EmailSent, AttachmentData, AttachmentLength, AttachmentName,ISNULL(KeepSubject,0) AS KeepSubject,CE.Address AS FROMName,CE.Password AS FROMPW FROM AutomationServer_EmailsSent_delete A LEFT JOIN CompanyEmails CE ON A.EmailFrom=CE.[User] WHERE EmailSent=0 AND EmailTo<>'' ORDER BY A.EmailTo,A.ID";
                SR = sqlCommand1.ExecuteReader();
                while (SR.Read())
                {
                    emailTo = Conversions.ToString(SR["EmailTo"]);
                    emailFrom = Conversions.ToString(SR["EmailFrom"]);
                    bool keepSubject = Conversions.ToBoolean(SR["KeepSubject"]);
                    // A batch is sent when the recipient or the sender changes from the previous
                    // batched row, compared without regard to case. Example: rows (a, ID 5), (a,
                    // ID 7), (b, ID 9). Row 5 starts the batch "5", and row 7 makes it "5,7". At
                    // row 9 the recipient changes, so one message goes to a for IDs 5 and 7, and
                    // row 9 starts a new batch.
                    if ((!String.Equals(emailTo, batchEmailTo, StringComparison.OrdinalIgnoreCase) & !String.Equals(batchEmailTo, "", StringComparison.OrdinalIgnoreCase)) | (!String.Equals(emailFrom, emailFrom2, StringComparison.OrdinalIgnoreCase) & !String.Equals(emailFrom2, "", StringComparison.OrdinalIgnoreCase)))
                    {
                        if (!String.Equals(batchIds, "", StringComparison.OrdinalIgnoreCase))
                        {
                            emailBody = emailBody + "\r\n\r\n\r\n" + emailFooter;
                            // The batch goes to its own recipient and sender (batchEmailTo, emailFrom2).
                            // The name and password still belong to the previous row, because they
                            // are reassigned only after this block.
                            string return_data = this.SendEmailWithAttachment(emailHost, emailPort, emailFrom2, emailFromName, EmailFromPW, batchEmailTo, subject, emailBody, "");
                            // On failure EmailSent stays 0, so the row is picked up again on the
                            // next run. The error text goes in as a parameter, while the ID list
                            // is joined into the SQL text.
                            if (String.Equals(return_data, "Success", StringComparison.OrdinalIgnoreCase))
                            {
                                // DateSent is written in the sortable yyyy-MM-ddTHH:mm:ss form.
                                sqlCommand2.CommandText = "UPDATE AutomationServer_EmailsSent_delete SET EmailSent=1,DateSent='" + DateAndTime.Now.ToString("s") + "' WHERE ID IN (" + batchIds + ")";
                            }
                            else
                            {
                                sqlCommand2.Parameters.Clear();
                                sqlCommand2.CommandText = "UPDATE AutomationServer_EmailsSent_delete SET EmailSent=0,DateSent='" + DateAndTime.Now.ToString("s") + "',ErrorMessage=@ErrorMessage WHERE ID IN (" + batchIds + ")";
                                sqlCommand2.Parameters.AddWithValue("@ErrorMessage", return_data);
                            }

                            sqlCommand2.ExecuteNonQuery();
                            emailBody = "";
                            batchIds = "";
                            // After the batch is sent, the body and ID list are cleared so the
                            // current row can start a new batch.
                            this.Count_Emails = checked(this.Count_Emails + 1L);
                        }
                    }
                    // The name and password are set here, after any batch has been sent, so a
                    // batch is always sent with the values of the row that ended it.
                    emailFromName = Conversions.ToString(SR["EmailFromName"]);
                    EmailFromPW = Conversions.ToString(SR["FROMPW"]);
                    // The comparisons use the VB object operators on the raw column values, so the
                    // row is sent alone when any of the four tests is true.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(SR["EmailSubject"], "New Client Notification", false), Operators.CompareObjectEqual(SR["EmailSubject"], dpqCompleteSubject, false)), Operators.CompareObjectEqual(SR["EmailSubject"], servicesChangedSubject, false)), Operators.CompareObjectNotEqual(SR["AttachmentName"], "", false))))
                    {
                        singleEmailSubject = Conversions.ToString(SR["EmailSubject"]);
                        singleEmailBody = Conversions.ToString(Operators.ConcatenateObject(SR["EmailBody"], "\r\n"));
                        if (Operators.ConditionalCompareObjectNotEqual(SR["AttachmentName"], "", false))
                        {
                            // Commas are removed, and slashes and backslashes become hyphens, so
                            // the name stays a single file in the temp folder. For example
                            // "Q1/2,Report.pdf" becomes "Q1-2Report.pdf". FileMode.Create
                            // overwrites any earlier file with the same name.
                            attachmentPath = "C:\\temp\\" + Strings.Replace(Strings.Replace(Strings.Replace(Conversions.ToString(SR["AttachmentName"]), ",", "", 1, -1, CompareMethod.Binary), "/", "-", 1, -1, CompareMethod.Binary), "\\", "-", 1, -1, CompareMethod.Binary);
                            byte[] attachmentData = (byte[])SR["AttachmentData"];
                            MemoryStream memoryStream = new MemoryStream(attachmentData);
                            FileStream ofs = new FileStream(attachmentPath, FileMode.Create, FileAccess.Write);
                            memoryStream.WriteTo(ofs);
                            ofs.Close();
                            memoryStream.Close();
                            attachmentData = null;
                            memoryStream = null;
                        }
                        else
                        {
                            attachmentPath = "";
                        }

                        // Rows sent alone go to their own recipient and sender and never touch the
                        // open batch's body or ID list.
                        string return_data = this.SendEmailWithAttachment(emailHost, emailPort, emailFrom, emailFromName, EmailFromPW, emailTo, singleEmailSubject, singleEmailBody, attachmentPath);
                        if (String.Equals(return_data, "Success", StringComparison.OrdinalIgnoreCase))
                        {
                            // Only this row's ID is updated.
                            sqlCommand2.CommandText = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject("UPDATE AutomationServer_EmailsSent_delete SET EmailSent=1,DateSent='" + DateAndTime.Now.ToString("s") + "' WHERE ID IN (", SR["ID"]), ")"));
                        }
                        else
                        {
                            sqlCommand2.Parameters.Clear();
                            sqlCommand2.CommandText = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject("UPDATE AutomationServer_EmailsSent_delete SET EmailSent=0,DateSent='" + DateAndTime.Now.ToString("s") + "',ErrorMessage=@ErrorMessage WHERE ID IN (", SR["ID"]), ")"));
                            sqlCommand2.Parameters.AddWithValue("@ErrorMessage", return_data);
                        }

                        // batchEmailTo is updated after a row sent alone, but emailFrom2 is not,
                        // so the next batched row compares its sender with the last batched
                        // sender.
                        sqlCommand2.ExecuteNonQuery();
                        this.Count_Emails = checked(this.Count_Emails + 1L);
                        batchEmailTo = emailTo;
                    }
                    else if (keepSubject)
                    {
                        // KeepSubject rows keep their own subject and body, with no footer and no
                        // attachment.
                        singleEmailSubject = Conversions.ToString(SR["EmailSubject"]);
                        singleEmailBody = Conversions.ToString(Operators.ConcatenateObject(SR["EmailBody"], "\r\n"));
                        attachmentPath = "";
                        string return_data = this.SendEmailWithAttachment(emailHost, emailPort, emailFrom, emailFromName, EmailFromPW, emailTo, singleEmailSubject, singleEmailBody, attachmentPath);
                        if (String.Equals(return_data, "Success", StringComparison.OrdinalIgnoreCase))
                        {
                            sqlCommand2.CommandText = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject("UPDATE AutomationServer_EmailsSent_delete SET EmailSent=1,DateSent='" + DateAndTime.Now.ToString("s") + "' WHERE ID IN (", SR["ID"]), ")"));
                        }
                        else
                        {
                            sqlCommand2.Parameters.Clear();
                            sqlCommand2.CommandText = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject("UPDATE AutomationServer_EmailsSent_delete SET EmailSent=0,DateSent='" + DateAndTime.Now.ToString("s") + "',ErrorMessage=@ErrorMessage WHERE ID IN (", SR["ID"]), ")"));
                            sqlCommand2.Parameters.AddWithValue("@ErrorMessage", return_data);
                        }

                        sqlCommand2.ExecuteNonQuery();
                        this.Count_Emails = checked(this.Count_Emails + 1L);
                        batchEmailTo = emailTo;
                    }
                    else
                    {
                        // Batched messages get a generic subject made from the company name.
                        subject = "Notification from " + companyName;
                        // Each row's body goes on a new line of the running batch body.
                        emailBody = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(emailBody, SR["EmailBody"]), "\r\n"));
                        if (String.Equals(batchIds, "", StringComparison.OrdinalIgnoreCase))
                        {
                            // The IDs build a comma list such as "5,7,12" for the WHERE ID IN
                            // clause.
                            batchIds = Conversions.ToString(SR["ID"]);
                        }
                        else
                        {
                            batchIds = Conversions.ToString(Operators.ConcatenateObject(batchIds + ",", SR["ID"]));
                        }

                        // Remembers the recipient and sender of the last batched row for the
                        // change test at the top of the loop.
                        batchEmailTo = emailTo;
                        emailFrom2 = emailFrom;
                    }
                }
                // Sends whatever batch is left when the rows run out. It uses the last row's
                // recipient and sender. The batch test at the top of the loop guarantees that
                // these match the batch whenever a batch is still open.
                if (!String.Equals(emailTo, "", StringComparison.OrdinalIgnoreCase) & !String.Equals(emailFrom, "", StringComparison.OrdinalIgnoreCase) & !String.Equals(batchIds, "", StringComparison.OrdinalIgnoreCase))
                {
                    emailBody = emailBody + "\r\n\r\n\r\n" + emailFooter;
                    attachmentPath = "";
                    // The last batch gets the footer, three blank lines after the body, like the
                    // batches sent inside the loop.
                    string return_data = this.SendEmailWithAttachment(emailHost, emailPort, emailFrom, emailFromName, EmailFromPW, emailTo, subject, emailBody, attachmentPath);
                    if (String.Equals(return_data, "Success", StringComparison.OrdinalIgnoreCase))
                        sqlCommand2.CommandText = "UPDATE AutomationServer_EmailsSent_delete SET EmailSent=1,DateSent='" + DateAndTime.Now.ToString("s") + "' WHERE ID IN (" + batchIds + ")";
                    else
                    {
                        sqlCommand2.Parameters.Clear();
                        sqlCommand2.CommandText = "UPDATE AutomationServer_EmailsSent_delete SET EmailSent=0,DateSent='" + DateAndTime.Now.ToString("s") + "',ErrorMessage=@ErrorMessage WHERE ID IN (" + batchIds + ")";
                        sqlCommand2.Parameters.AddWithValue("@ErrorMessage", return_data);
                    }
                    sqlCommand2.ExecuteNonQuery();
                    emailBody = "";
                    batchIds = "";
                    this.Count_Emails = checked(this.Count_Emails + 1L);
                }
                // The wait cursor is reset only on the normal path. After an exception it stays
                // until Windows Forms resets it.
                SR.Close();
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex3)
            {
                ProjectData.SetProjectError(ex3);
                Exception projectError = ex3;
                // Any failure stops the loop, and rows already updated keep their new state.
                MessageBox.Show(projectError.ToString());
                ProjectData.ClearProjectError();
            }
            finally
            {
                // Both connections are closed even after an exception. The reader and commands are
                // not disposed on their own.
                sqlConnection.Close();
                sqlConnection1.Close();
            }
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // Runs the whole queue on the UI thread, so the form does not respond until every row
            // has been handled.
            this.SendAllEmails();
        }
    }
}
