/*
 * A test form for the Google Calendar API that shows results and errors as lines appended to
 * txtResults. Connect must run first: it authorizes with credentials.json, stores the token in a
 * folder named after the current user, and builds the service field. Get Events and New Event both
 * call through that service, so before Connect they fail and the exception text is shown. Reset
 * Perms deletes the stored token folder, so the next Connect asks for authorization again.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Threading;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using Google.Apis.Auth.OAuth2;
using Google.Apis.Calendar.v3;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Services;
using Google.Apis.Util.Store;
using CalendarEvent = Google.Apis.Calendar.v3.Data.Event;

namespace GUI
{
    [DesignerGenerated()]
    public partial class GoogleCalendarTest : System.Windows.Forms.Form
    {
        public GoogleCalendarTest()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Stays null until btnConnect_Click succeeds; each API handler depends on it.
        /// </summary>
        Google.Apis.Calendar.v3.CalendarService service;
        /// <summary>
        /// CalendarEvents allows both reading and creating events, which covers the list and insert
        /// calls.
        /// </summary>
        string[] Scopes = { Google.Apis.Calendar.v3.CalendarService.Scope.CalendarEvents };
        string ApplicationName = "Google Calendar API .NET Quickstart";

        private void btnGetEvents_Click(object sender, EventArgs e)
        {
            try
            {
                // Define parameters of request.
                EventsResource.ListRequest request = service.Events.List("primary");
                // Only events from now on are listed; SingleEvents expands recurring events into
                // single instances, which ordering by start time needs.
                request.TimeMin = DateTime.Now;
                request.ShowDeleted = false;
                request.SingleEvents = true;
                request.MaxResults = 10;
                request.OrderBy = EventsResource.ListRequest.OrderByEnum.StartTime;

                // List events.
                Google.Apis.Calendar.v3.Data.Events events = request.Execute();
                txtResults.Text += "\r\nUpcoming events:";
                if (events.Items == null || events.Items.Count == 0)
                {
                    txtResults.Text += "\r\nNo upcoming events found.";
                }
                else
                {
                    foreach (var eventItem in events.Items)
                    {
                        // Start.DateTime is nullable, and an all-day event has none, so ToString
                        // gives an empty string and the date-only Start.Date is used instead.
                        var when = eventItem.Start.DateTime.ToString();
                        if (string.IsNullOrEmpty(when))
                        {
                            when = eventItem.Start.Date;
                        }

                        // For example, an event "Review" gives a line like "Review - <start> -
                        // <event id>".
                        txtResults.Text += "\r\n" + eventItem.Summary + " - " + when + " - " + eventItem.Id;
                    }
                }
            }
            catch (Exception ex)
            {
                txtResults.Text += "\r\n" + ex.ToString();
            }
            finally
            {
            }
        }


        private void DisplayList(IList<CalendarListEntry> list)
        {
            foreach (var item in list)
                txtResults.Text += "\r\n" + item.Summary + ". Location: " + item.Location + ", TimeZone: " + item.TimeZone + ", ID: " + item.Id;
        }

        private void DisplayFirstCalendarEvents(CalendarListEntry list)
        {
            // This heading goes to the console, not to the text box.
            Console.WriteLine(Environment.NewLine + "Maximum 5 first events from {0}:", list.Summary);

            EventsResource.ListRequest request = service.Events.List(list.Id);
            request.MaxResults = 5;
            request.TimeMin = new System.DateTime(2013, 10, 1, 20, 0, 0);

            foreach (var eventItem in request.Execute().Items)
            {
                string when = "Unspecified";
                // Only a date-only start is shown; for a timed event Start.Date is null, so the
                // text stays "Unspecified".
                if ((eventItem.Start != null))
                {
                    if ((eventItem.Start.Date != null))
                    {
                        when = eventItem.Start.Date.ToString();
                    }
                }
                txtResults.Text += "\r\n" + eventItem.Summary + ". Start at: " + when;
            }
        }

        private void btnNewEvent_Click(object sender, EventArgs e)
        {
            try
            {
                CalendarEvent NewEvent = new CalendarEvent();
                NewEvent.Attendees = new List<EventAttendee>();
                NewEvent.Start = new EventDateTime();
                NewEvent.End = new EventDateTime();


                // Fixed start and end strings half an hour apart, parsed by Conversions.ToDate
                // into DateTime values.
                NewEvent.Start.DateTime = Conversions.ToDate("6/23/2022 11:00:00 AM");
                NewEvent.End.DateTime = Conversions.ToDate("6/23/2022 11:30:00 AM");

                NewEvent.Summary = "Test Insert";
                NewEvent.Description = "Test insert desc";

                // UseDefault ends up false, so the single 60-minute popup override is the reminder
                // that is sent.
                NewEvent.Reminders = new CalendarEvent.RemindersData();
                NewEvent.Reminders.UseDefault = true;
                EventReminder Reminder = new EventReminder();
                Reminder.Method = "popup";
                Reminder.Minutes = 60;
                NewEvent.Reminders.Overrides = new List<EventReminder>();
                NewEvent.Reminders.Overrides.Add(Reminder);

                NewEvent.Reminders.UseDefault = false;

                var request = service.Events.Insert(NewEvent, "primary");
                var response = request.Execute();

                // Shows the ID the server gave the new event, which Get Events also lists.
                txtResults.Text += "\r\nNew ID: " + response.Id;
            }
            catch (Exception ex)
            {
                txtResults.Text += "\r\n" + ex.ToString();
            }
        }

        private void btnConnect_Click(object sender, EventArgs e)
        {
            try
            {
                using (var stream = new FileStream("credentials.json", FileMode.Open, FileAccess.Read))
                {
                    // Each application user gets a separate token folder, so one user's
                    // authorization is not reused for another.
                    string credPath = "token.json." + Logic.User.current.username;

                    // Waiting on Result blocks the UI thread until the browser authorization
                    // finishes; FileDataStore with true uses credPath as given and keeps the token
                    // there under the key "user".
                    credential = GoogleWebAuthorizationBroker.AuthorizeAsync(GoogleClientSecrets.FromStream(stream).Secrets, Scopes, "user", CancellationToken.None, new FileDataStore(credPath, true)).Result;
                    txtResults.Text += "\r\nCredential file saved to: " + credPath;
                }

                // Create Google Calendar API service.
                var initializer = new BaseClientService.Initializer();
                initializer.HttpClientInitializer = credential;
                initializer.ApplicationName = "VB.NET Calendar Sample";

                // Only reached when authorization succeeded; after an exception the service keeps
                // its previous value.
                service = new CalendarService(initializer);
            }
            catch (Exception ex)
            {
                txtResults.Text += "\r\n" + ex.ToString();
            }
        }

        private void btnResetPerms_Click(object sender, EventArgs e)
        {
            // The same folder name as in btnConnect_Click; removing it discards the saved token.
            String dirPath = "token.json." + Logic.User.current.username;
            if (Directory.Exists(dirPath))
                Directory.Delete(dirPath, true);
        }

        private UserCredential credential;
    }
}
