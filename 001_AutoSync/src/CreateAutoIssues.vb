' Runs as a ServiceBase job that scans Driver, Vehicle, DrugAlcoholTest, RegistrationDoc,
' Accident, RoadsideInspection, Training and Issues rows, and keeps open automatic issues and a
' queue of outgoing emails in step with their dates and flags. GetSyncDelay paces the job by
' looking for a recent AutomationServer_Log row, and Run tries to write that row when it finishes
' or fails, so each run holds off the next for about NumberMins minutes. Run first applies a batch
' of housekeeping updates. It then calls the creator methods (ProcessByDate,
' ProcessByDate_Training, ProcessDriverDoc, ProcessAccident), which insert Issues rows and queue
' emails, and the closer methods, which mark issues Closed. Lead times, recipients, priorities and
' text templates come from AutomationServer_Alert2, where a row for the item's contract overrides
' the row with ContractID 0. The three Count_ fields are shared by the methods and reset at the
' start of Run, and a helper that throws ends the whole sequence.
Imports System.Data.SqlClient
Imports Logic
Imports System.Deployment.Application

''' <summary>
''' The processing helpers open their own connections from Logic.Database.ConnectionString, while
''' GetSyncDelay reads My.Settings.ConnectionString. Both must point at the same database, or the
''' pacing check never sees the log rows that Run writes.
''' </summary>
Public Class CreateAutoIssues
  Inherits ServiceBase

  ''' <summary>
  ''' Minutes that must pass after the newest AutomationServer_Log row before GetSyncDelay reports
  ''' that Run may start. Int16 limits it to 32767.
  ''' </summary>
  Dim NumberMins As Int16 = 10 'Number of minutes to wait after the last run time to run script
  ''' <summary>
  ''' Number of items for which ProcessByDate or ProcessByDate_Training wrote an
  ''' AutomationServer_Emails record during the current run. One item can queue up to three messages
  ''' but adds only one here, and a counted item may have queued none.
  ''' </summary>
  Dim Count_Emails As Int64 = 0
  ''' <summary>
  ''' Issues inserted during the current run by ProcessByDate, ProcessByDate_Training,
  ''' ProcessDriverDoc and ProcessAccident. The value is written to AutomationServer_Log and to the
  ''' text Run returns.
  ''' </summary>
  Dim Count_Issues As Int64 = 0
  ''' <summary>
  ''' Issues closed during the current run, counted once per UPDATE executed by the closing loops.
  ''' ClosePhantomIssues closes in set-based statements and does not add to it.
  ''' </summary>
  Dim Count_IssuesClose As Int64 = 0

  ''' <summary>
  ''' Company settings loaded when the instance is constructed. ProcessByDate and
  ''' ProcessByDate_Training take the sender address and sender name of every queued email from this
  ''' object.
  ''' </summary>
  Dim settings = CompanySettings.LoadCached()


  Public Overrides Sub Initialize()
    'Nothing to do
  End Sub

  ''' <summary>
  ''' Returns 0, meaning Run should start now, when no AutomationServer_Log row is newer than
  ''' NumberMins minutes; otherwise it asks to be polled again in 300 seconds. Because Run inserts a
  ''' log row at its end, a finished run blocks the next one for at least NumberMins minutes.
  ''' </summary>
  Public Overrides Function GetSyncDelay() As Integer 'Return number of seconds until next run
    Try
      Using cn As New SqlConnection(My.Settings.ConnectionString)
        cn.Open()
        ' DATEDIFF(MINUTE) counts the minute boundaries crossed. With NumberMins at 10, a row
        ' logged 7 minutes ago gives 7 < 10 and is counted, while a row logged 12 minutes ago is
        ' not.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM AutomationServer_Log WHERE DATEDIFF(MINUTE,LogDate,GETDATE())<" & NumberMins, cn)
        ' ExecuteScalar returns the COUNT as an Object, which late binding compares with 0. Zero
        ' rows in the window means no run has logged recently.
        If cmd.ExecuteScalar <= 0 Then
          Return 0 'We should run now!
        Else
          Return 5 * 60 '5 minutes
        End If
      End Using
    Catch ex As Exception
      ' A failed connection or query falls back to the same 5-minute wait instead of starting Run,
      ' so an unreachable database only delays the job.
      Return 5 * 60  '5 minutes
    End Try
  End Function

  ''' <summary>
  ''' Drives the whole pass in a fixed order. It returns a one-line summary of the counters, or the
  ''' exception text when any step throws.
  ''' </summary>
  Public Overrides Function Run() As String

    Dim cmd As New SqlCommand
    Dim SqlText As String
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      ' The counters are instance fields that the helpers add to, so they must be zeroed here for
      ' the log row and the result to describe only this run.
      Count_Emails = 0
      Count_Issues = 0
      Count_IssuesClose = 0

      ' Sets the Windows Forms wait cursor. The create and close helpers set it back to Default at
      ' the end of their successful path.
      Cursor.Current = Cursors.WaitCursor

      cn.Open()
      ' This command and connection serve only the housekeeping batch and the final log insert;
      ' each helper called below opens its own connections.
      cmd.Connection = cn

      'EXPIRED DRUG/ALCO TESTS - also when the driver has been terminated

      SqlText = "UPDATE DrugAlcoholTest SET DrugAlcoholTest.Status='Not Tested',DrugAlcoholTest.EditedDate=GETDATE(),DrugAlcoholTest.EditedBy='AUTO'" &
                " FROM DrugAlcoholTest LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID" &
                " WHERE (DrugAlcoholTest.Status = 'Awaiting Test') AND" &
                " (DATEDIFF(DAY,TestDate,GETDATE())>90 OR ISNULL(Driver.Terminated,0)=1);"

      'after 90 days, if the driver was hired, the driver is not a prequal
      SqlText &= "UPDATE Driver SET PreQual=0" &
                 " WHERE ISNULL(PreQual,0)=1 AND DATEDIFF(DAY,ISNULL(Driver.DPQRequestMade,GETDATE()),GETDATE())>90" &
                 " AND ISNULL(DPQHired,0)=1;"

      'after 90 days, if the driver was NOT hired, the driver is marked as not hired and completed

      SqlText &= "UPDATE Driver SET PreQual=0, DPQNotHired=1,DPQCompleteStatus='Completed - Do Not Send Email'" &
                 " WHERE ISNULL(PreQual,0)=1 AND DATEDIFF(DAY,ISNULL(Driver.DPQRequestMade,GETDATE()),GETDATE())>90" &
                 " AND ISNULL(DPQHired,0)=0;"

      'For the client contract screen setup

      SqlText &= "UPDATE ServiceContract SET DisableEmailNotifications=0" &
                 " WHERE ISNULL(DisableEmailNotifications24Hour,0)=1 AND DATEDIFF(MINUTE,DisableEmailNotifications24HourTimeStamp,GETDATE())>=1440;"

      ' Links each active driver without a DriverAccountID to the web_DriverAccount row with the
      ' same email in the other database named here. It does so only when that email is non-blank
      ' and belongs to exactly one active unlinked driver: two such drivers sharing an address
      ' give a count of 2, and neither is linked. Drivers with no matching account are dropped by
      ' the final IS NULL test.
      SqlText &= "update driver set DriverAccountID=web_DriverAccount.id" &
                  " from Driver" &
                  " left join OBDAVIO_DriverPortal.dbo.web_DriverAccount ON driver.Email=web_DriverAccount.email" &
                  " where isnull(driver.email,'') in" &
                  " (select email from Driver where isnull(email,'')<>'' and isnull(driver.Terminated,0)=0 and isnull(driver.driveraccountid,0)=0" &
                  " group by email having count(id)=1 )" &
                  " and isnull(driver.Terminated,0)=0" &
                  " and isnull(driver.driveraccountid,0)=0" &
                  " and not web_DriverAccount.id is null;"


      ' The batch above holds four further rules. An Awaiting Test row becomes Not Tested once
      ' TestDate is more than 90 day boundaries back or the driver is terminated; a test with no
      ' Driver row can only age out. Pre-qualified drivers whose DPQRequestMade is over 90 days
      ' old lose PreQual, and are also marked not hired and completed when DPQHired is unset; a
      ' null DPQRequestMade yields 0 days and never matches. A contract's 24-hour mute clears
      ' DisableEmailNotifications after 1440 minutes but leaves the 24-hour flag set, so the rule
      ' applies again on later runs.
      cmd.CommandText = SqlText
      ' All five statements go to the server as one batch with no explicit transaction. Statements
      ' that finished stay applied if a later one errors, and that error reaches the Catch before
      ' any helper runs.
      cmd.ExecuteNonQuery()

      ' ProcessByDate appends the last argument straight after its own conditions, so each clause
      ' starts with AND. A null HireDate compares as a far-future date and drops the driver. In
      ' every ProcessByDate driver item that follows, drivers that are terminated, suspended,
      ' applicant-only, unregulated or D/A-only are excluded.
      ProcessByDate("Driver", "DLExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "DL Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0")

      ' Restricted to drivers with the CDL flag set, unlike DL Expire. The item name must match
      ' the AutomationServer_Alert2 Item and the CheckClose call for Annual DACH Expire.
      ProcessByDate("Driver", "AnnualDashExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "Annual DACH Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(CDL,0)=1 AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0")

      ' Only drivers whose PassportExpire flag is 1 are checked. Clearing the flag stops new
      ' issues and lets the matching CheckClose close the open ones.
      ProcessByDate("Driver", "PassportExpiration", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "Passport Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.PassportExpire,0)=1")

      ProcessByDate("Driver", "MCExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "MC Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0")

      ' CDL-only, like Annual DACH Expire. GetClientEmailAddress routes client mail for this item
      ' name to staff opted into MVR notices rather than general driver notices.
      ProcessByDate("Driver", "MCMVRExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "MC MVR Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(CDL,0)=1 AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0")

      ProcessByDate("Driver", "MVRExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "MVR Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0")

      ' ProcessByDate treats open issues and email records stored under the name COV Expire as
      ' this item, so records written under either name block duplicates.
      ProcessByDate("Driver", "COVExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "Annual Review of Driving Record Expires",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0")

      ProcessByDate("Driver", "TWICExpiration", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "TWIC Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.TWIC,0)=1")

      ' Only drivers with OtherDateEnabled set are checked. The description appends OtherDateDesc,
      ' so emails and issues name the custom date.
      ProcessByDate("Driver", "OtherDate", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'') + ' - ' + Driver.OtherDateDesc",
                    "Driver", "Other Date Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.OtherDateEnabled,0)=1")

      ' HME items apply only to CDL drivers holding the X or H flag. The parentheses keep the OR
      ' inside the AND chain, and the matching CheckClose closes the issue when either condition
      ' stops holding.
      ProcessByDate("Driver", "HMEExpirationDate", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')",
                    "Driver", "HME Expire",
                    " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                    "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 " &
                    "AND (ISNULL(Driver.CDL,0)=1 AND (ISNULL(Driver.X,0)=1 OR ISNULL(Driver.H,0)=1))")


      ' Vehicle descriptions use the unit, the last six VIN characters, the year and the make.
      ' Suspended and NotInService are compared without ISNULL, so a vehicle with NULL in either
      ' column fails the test and is skipped.
      ProcessByDate("Vehicle", "PAIDue", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "PAI Due", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0")

      ' Vehicles with TagPermanent set get no tag issues. The first CheckClose call for Tag
      ' Expiration closes existing issues once this flag is set.
      ProcessByDate("Vehicle", "TagExpiration", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "Tag Expiration", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND ISNULL(Vehicle.TagPermanent,0)=0")

      ' Each tanker test date is checked only when its own matching Tanker...Expire flag is 1. The
      ' CheckClose calls below close the issue when that flag returns to 0 or the vehicle leaves
      ' service.
      ProcessByDate("Vehicle", "TankerVExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "V - External Visual", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND TankerVExpire=1")

      ProcessByDate("Vehicle", "TankerKExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "K - Leakage", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND TankerKExpire=1")

      ProcessByDate("Vehicle", "TankerIExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "I - Internal Visual", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND TankerIExpire=1")

      ProcessByDate("Vehicle", "TankerPExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "P - Pressure", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND TankerPExpire=1")

      ProcessByDate("Vehicle", "TankerEExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "Emergency Exit Equipment", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND TankerEExpire=1")

      ProcessByDate("Vehicle", "OtherDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make + ' - ' + Vehicle.OtherDateDesc",
                    "Vehicle", "Other Date Expire - Vehicle", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND ISNULL(Vehicle.OtherDateEnabled,0)=1")

      ' CTC dates are checked only for vehicles with the CTC flag; a NULL flag counts as 0.
      ProcessByDate("Vehicle", "CTCDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make",
                    "Vehicle", "California Clean Truck Check (CTC)", " AND Vehicle.Suspended=0 AND Vehicle.NotInService=0 AND ISNULL(CTC,0)=1")


      ' Tests already completed, or marked Not Tested or Refusal, are left out. ProcessByDate
      ' special-cases the item name Drug/Alcohol Test Due, so DrugAlcoholTest must supply
      ' TestTypeID and TestReasonID for the #TESTNAME# text.
      ProcessByDate("DrugAlcoholTest", "DueDate", "'Driver: ' + DrugAlcoholTest.DriverName",
                    "Drug & Alcohol Test", "Drug/Alcohol Test Due", " AND DrugAlcoholTest.Completed=0 AND ISNULL(DrugAlcoholTest.Status,'')<>'Not Tested' AND ISNULL(DrugAlcoholTest.Status,'')<>'Refusal'")

      ' The description is a correlated subquery returning the document type's Name, joined to its
      ' Description with a colon when Description is non-empty. Archived documents are skipped.
      ProcessByDate("RegistrationDoc", "ExpDate", "(SELECT CASE WHEN Description<>'' THEN Name+' : '+Description ELSE Name END FROM RegistrationDocType WHERE ID=RegistrationDoc.TypeID)",
                    "Registration Document", "Expiration Date", " AND ISNULL(RegistrationDoc.Archive,0)=0")

      ' Issues themselves are watched by DueDate under category Issue. This is the one category
      ' where ProcessByDate reads AUTO_Item from the row and looks up the issue's own category to
      ' pick client recipients.
      ProcessByDate("Issues", "DueDate", "Issues.Description + ' - ' + Issues.ItemDesc", "Issue", "Due Date Approach", " AND Issues.Status='Open'")

      ' ProcessDriverDoc creates one issue per qualifying driver who lacks the document flag,
      ' dated today with a due date from AutomationServer_DocIssues. Its clause is appended after
      ' the built-in filters and therefore starts with AND.
      ProcessDriverDoc("Driver", "Document:Application", "(AUTO ISSUE) Document Needed: Application for Employment",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocApplication,0)=0")

      ProcessDriverDoc("Driver", "Document:Prev Employer Requests", "(AUTO ISSUE) Document Needed: Previous Employer Safety Performance History Requests",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocPrevEmployerRequest,0)=0")

      ProcessDriverDoc("Driver", "Document:Pre Employ Drug Test Results", "(AUTO ISSUE) Document Needed: Pre-Employment Drug Test Results",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocPreEmployDrugTestResults,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ProcessDriverDoc("Driver", "Document:CCF", "(AUTO ISSUE) Document Needed: Employer's Copy of Pre-Employment Drug Test Custody & Control Form",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocCCF,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ProcessDriverDoc("Driver", "Document:Compliance w CDL Requirements", "(AUTO ISSUE) Document Needed: Certificate of Compliance with CDL Requirements.",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocComplianceWCDLRequirements,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ProcessDriverDoc("Driver", "Document:D/A Policy Receipt", "(AUTO ISSUE) Document Needed: Drug/Alcohol Testing Policy Receipt.",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocDAPolicyReceipt,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ProcessDriverDoc("Driver", "Document:D/A Prev Disclosure", "(AUTO ISSUE) Document Needed: Drug/Alcohol Previous Testing Disclosure.",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocDAPrevDisclosure,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ProcessDriverDoc("Driver", "Document:Statement On Duty Hours", "(AUTO ISSUE) Document Needed: Driver's Statement of On-Duty Hours",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocStatementOnDutyHours,0)=0")

      ProcessDriverDoc("Driver", "Document:COV", "(AUTO ISSUE) Document Needed: Annual Review of Driving Record",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocCOV,0)=0")

      ProcessDriverDoc("Driver", "Document:MVR", "(AUTO ISSUE) Document Needed: Original Motor Vehicle Report (MVR)",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocMVR,0)=0")

      ProcessDriverDoc("Driver", "Document:Copy of DL", "(AUTO ISSUE) Document Needed: Copy of Driver's License.",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocCopyOfDL,0)=0")

      ' AND binds tighter than OR, so this selects non-CDL drivers, or CDL drivers at a tanker
      ' customer holding N, X or T. Customer is available because ProcessDriverDoc joins it
      ' through ServiceContract.
      ProcessDriverDoc("Driver", "Document:Copy of Road Test", "(AUTO ISSUE) Document Needed: Copy of Road Test.",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DOCRoadTest,0)=0 AND (ISNULL(Driver.CDL,0)=0 OR ISNULL(Driver.CDL,0)=1 AND ISNULL(Customer.Tanker,0)=1 AND (ISNULL(Driver.N,0)=1 OR ISNULL(Driver.X,0)=1 OR ISNULL(Driver.T,0)=1))")

      ProcessDriverDoc("Driver", "Document:Med Card", "(AUTO ISSUE) Document Needed: Copy of Medical Card.",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocMedCard,0)=0")

      ProcessDriverDoc("Driver", "Document:Annual MVR", "(AUTO ISSUE) Document Needed: Annual Motor Vehicle Report (MVR)",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocAnnualMVR,0)=0")

      ProcessDriverDoc("Driver", "Document:NRCME", "(AUTO ISSUE) Document Needed: NRCME Verification",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocNRCME,0)=0")

      ProcessDriverDoc("Driver", "Document:MVR Release Form", "(AUTO ISSUE) Document Needed: MVR Release Form",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DocMVRReleaseForm,0)=0")

      ProcessDriverDoc("Driver", "Document:Pre Emp DACH Query", "(AUTO ISSUE) Document Needed: Pre-Employment Drug and Alcohol Clearinghouse (DACH) Query",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.docPreEmpDachQuery,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ProcessDriverDoc("Driver", "Document:DACH Release Form", "(AUTO ISSUE) Document Needed: DACH Release Form",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.DACHReleaseForm,0)=0 AND ISNULL(Driver.CDL,0)=1")

      ' Unlike the document items, this fires when CDLSuspended is 1. CheckClose2 for CDL
      ' Suspended closes the issue once the flag returns to 0.
      ProcessDriverDoc("Driver", "CDL Suspended", "(AUTO ISSUE) Driver's License Suspended and/or Downgraded - Need Proof of Reinstatement",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.CDLSuspended,0)=1")

      ' Flags CDL drivers at customers marked Tanker who lack the N flag. CheckClose2 for No N
      ' Endorsement closes the issue once N is set, without checking the Tanker flag again.
      ProcessDriverDoc("Driver", "No N Endorsement", "(AUTO ISSUE) Tanker Company With CDL Driver but no N (Tanker) Endorsement",
                " AND ISNULL(Driver.HireDate,'9/9/2099')<=GETDATE() AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Driver.CDL,0)=1 AND ISNULL(Customer.Tanker,0)=1 AND ISNULL(Driver.N,0)=0")

      ' ProcessAccident appends this clause after its own filters. Only recordable accidents after
      ' the cutoff in the clause that lack the AccidentReport flag get an issue.
      ProcessAccident("Accident", "No accident report on file", "(AUTO ISSUE) No accident report on file",
                      " AND Accident.AccidentDate>'1/1/24' AND (ISNULL(Accident.AccidentReport,0)=0 AND Accident.Recordable=1)")

      ' Closes these issues once a report is on file or the accident is no longer recordable.
      ' CheckClose2 does not consult AutomationServer_Alert2, so closing here is unconditional.
      CheckClose2("Accident", "AccidentReport", "No Accident Report on File", "Accident",
                  "No Accident Report on File", " ((Accident.AccidentReport=1 AND Accident.Recordable=1) OR Accident.Recordable=0)")

      ' CheckClose closes open automatic issues for the named item only when
      ' AutomationServer_Alert2 enables AutoCloseIssue. Its query is built from the table, item
      ' name, category and condition arguments.
      CheckClose("Vehicle", "PAIDue", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "PAI Due", " Vehicle.NotInService=1")

      ' Closes when the vehicle leaves service or its tag becomes permanent. The later Tag
      ' Expiration call uses a condition that is a subset of this one.
      CheckClose("Vehicle", "TagExpiration", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "Tag Expiration", " Vehicle.NotInService=1 OR ISNULL(Vehicle.TagPermanent,0)=1")

      CheckClose("Vehicle", "PAIDue", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "PAI Due", " Vehicle.NotInService=1")

      CheckClose("Vehicle", "TagExpiration", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "Tag Expiration", " Vehicle.NotInService=1")

      ' Tanker test issues close when the vehicle leaves service or the matching Tanker...Expire
      ' flag is cleared. The flags are compared without ISNULL, so NULL does not count as cleared.
      CheckClose("Vehicle", "TankerVExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "V - External Visual", " Vehicle.NotInService=1 OR TankerVExpire=0")

      CheckClose("Vehicle", "TankerKExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "K - Leakage", " Vehicle.NotInService=1 OR TankerKExpire=0")

      CheckClose("Vehicle", "TankerIExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "I - Internal Visual", " Vehicle.NotInService=1 OR TankerIExpire=0")

      CheckClose("Vehicle", "TankerPExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "P - Pressure", " Vehicle.NotInService=1 OR TankerPExpire=0")

      CheckClose("Vehicle", "TankerEExpireDate", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "Emergency Exit Equipment", " Vehicle.NotInService=1 OR TankerEExpire=0")

      ' Here a NULL CTC flag does count as cleared, because of ISNULL.
      CheckClose("Vehicle", "CTCDate", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "California Clean Truck Check (CTC)", " Vehicle.NotInService=1 OR ISNULL(Vehicle.CTC,0)=0")

      ' Driver date issues close when the driver is terminated, or becomes applicant-only,
      ' unregulated or D/A-only; suspension alone does not close them, although it stops new ones.
      ' These comparisons lack ISNULL, so a NULL flag never satisfies its own test.
      CheckClose("Driver", "PassportExpiration", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Passport Expire", " (Driver.Terminated=1 OR Driver.PassportExpire=0 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "DLExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "DL Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "MCExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "MC Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "MCMVRExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "MC MVR Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "MVRExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "MVR Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "COVExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Annual Review of Driving Record Expires", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "TWICExpiration", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "TWIC Expire", " (Driver.Terminated=1 OR Driver.TWIC=0 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      ' Besides the shared driver conditions, issues for this item close when the driver's H flag
      ' is 0.
      CheckClose("Driver", "HazmatTrainingExpiration", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "HAZMAT Training Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.H=0)")

      ' Matched by the item name Other Date Expire. These issues close when OtherDateEnabled is
      ' off or NULL, or the driver leaves the regulated pool.
      CheckClose("Driver", "OtherDateEnabled", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'') + ' - ' + Driver.OtherDateDesc", "Driver", "Other Date Expire", " (Driver.Terminated=1 OR ISNULL(Driver.OtherDateEnabled,0)=0 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "AnnualDashExpire", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Annual DACH Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose("Driver", "HMEExpirationDate", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "HME Expire", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR ISNULL(Driver.CDL,0)=0 OR (ISNULL(Driver.H,0)=0 AND ISNULL(Driver.X,0)=0))")

      ' Test-due issues close once the test is completed, or marked Not Tested or Refusal, which
      ' are the same states ProcessByDate skips. The housekeeping batch's Not Tested update
      ' therefore feeds this close whenever auto-close is enabled.
      CheckClose("DrugAlcoholTest", "DueDate", "'Driver: ' + DrugAlcoholTest.DriverName", "Drug & Alcohol Test", "Drug/Alcohol Test Due", " DrugAlcoholTest.Completed=1 OR DrugAlcoholTest.Status='Not Tested' OR DrugAlcoholTest.Status='Refusal'")

      ' Registration document issues close when the document is archived.
      CheckClose("RegistrationDoc", "ExpDate", "(SELECT CASE WHEN Description<>'' THEN Name+' : '+Description ELSE Name END FROM RegistrationDocType WHERE ID=RegistrationDoc.TypeID)", "Registration Document", "Expiration Date", " ISNULL(RegistrationDoc.Archive,0)=1")

      ' CheckClose2 closes unconditionally when its condition holds. The condition follows WHERE
      ' directly, so it must not start with AND, and an empty condition would close every open
      ' automatic issue for the item.
      CheckClose2("Driver", "PreEmp", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Pre-Employment Drug Test", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.PreEmp=1)")
      CheckClose2("Driver", "CDLSuspended", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName", "Driver", "CDL Suspended", " (Driver.Terminated=1 OR Driver.CDLSuspended=0 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1)")

      CheckClose2("Driver", "DocApplication", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Application", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocApplication=1)")
      ' Entry-level training issues also close when the driver has any CdlExperience or no CDL.
      CheckClose2("Driver", "DocEntryLevelTraining", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Entry Level Training", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocEntryLevelTraining=1 OR ISNULL(Driver.CdlExperience,0)>=1 OR ISNULL(Driver.CDL,0)=0)")
      CheckClose2("Driver", "DocPrevEmployerRequest", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Prev Employer Requests", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocPrevEmployerRequest=1)")
      CheckClose2("Driver", "DocPreEmployDrugTestResults", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Pre Employ Drug Test Results", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocPreEmployDrugTestResults=1)")
      CheckClose2("Driver", "DocCCF", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:CCF", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocCCF=1)")
      CheckClose2("Driver", "DocComplianceWCDLRequirements", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Compliance w CDL Requirements", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocComplianceWCDLRequirements=1)")
      CheckClose2("Driver", "DocDAPolicyReceipt", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:D/A Policy Receipt", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocDAPolicyReceipt=1)")
      CheckClose2("Driver", "DocDAPrevDisclosure", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:D/A Prev Disclosure", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocDAPrevDisclosure=1)")
      CheckClose2("Driver", "DocStatementOnDutyHours", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Statement On Duty Hours", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocStatementOnDutyHours=1)")
      CheckClose2("Driver", "DocCOV", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:COV", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocCOV=1)")
      CheckClose2("Driver", "DocMVR", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:MVR", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocMVR=1)")
      CheckClose2("Driver", "DocCopyOfDL", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Copy of DL", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocCopyOfDL=1)")
      CheckClose2("Driver", "DocMedCard", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Med Card", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocMedCard=1)")
      CheckClose2("Driver", "DocAnnualMVR", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Annual MVR", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocAnnualMVR=1)")
      CheckClose2("Driver", "DocRoadTest", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Copy of Road Test", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocRoadTest=1)")
      CheckClose2("Driver", "DocNRCME", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:NRCME", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocNRCME=1)")
      CheckClose2("Driver", "DocMVRReleaseForm", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:MVR Release Form", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocMVRReleaseForm=1)")
      CheckClose2("Driver", "DocCellPhonePolicy", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Cell Phone Policy", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocCellPhonePolicy=1)")
      CheckClose2("Driver", "DocHOSPolicy", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:HOS Policy", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.DocHOSPolicy=1)")
      ' Pre-employment DACH query and DACH release issues also close for non-CDL drivers, matching
      ' the CDL requirement in their ProcessDriverDoc calls.
      CheckClose2("Driver", "docPreEmpDachQuery", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:Pre Emp DACH Query", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR ISNULL(Driver.CDL,0)=0 OR Driver.docPreEmpDachQuery=1)")
      CheckClose2("Driver", "DACHReleaseForm", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "Document:DACH Release Form", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR ISNULL(Driver.CDL,0)=0 OR Driver.DACHReleaseForm=1)")

      ' Closes once the N flag is set or the driver leaves the regulated pool.
      CheckClose2("Driver", "N", "'Driver: ' + Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.Suffix,'')", "Driver", "No N Endorsement", " (Driver.Terminated=1 OR Driver.ApplicantOnly=1 OR Driver.Unregulated=1 OR Driver.DAOnly=1 OR Driver.N=1)")

      ' Vehicle document issues close when the vehicle leaves service or the document flag is set.
      ' The calls further down use the same item names and conditions.
      CheckClose2("Vehicle", "DocPreventativeMaintSchedule", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "Document:Preventitive Maint Schedule", " (Vehicle.NotInService=1 OR Vehicle.DocPreventativeMaintSchedule=1)")
      CheckClose2("Vehicle", "DocVehRegistration", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "Document:Veh Registration", " (Vehicle.NotInService=1 OR Vehicle.DocVehRegistration=1)")
      CheckClose2("Vehicle", "DocPAI", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "Document:PAI", " (Vehicle.NotInService=1 OR Vehicle.DocPAI=1)")
      CheckClose2("Vehicle", "DOCCabCard", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "Document:Registration/Cab Card", " (Vehicle.NotInService=1 OR Vehicle.DOCCabCard=1)")
      CheckClose2("Vehicle", "DOCLeaseAgreement", "'Unit: ' + Vehicle.Unit + ' | VIN: ' + VIN + ' | Make: ' + Make + ' | Model: ' + Model", "Vehicle", "Document:Lease Agreement", " (Vehicle.NotInService=1 OR Vehicle.DOCLeaseAgreement=1)")


      CheckClose2("Vehicle", "DocPreventativeMaintSchedule", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "Document:Preventitive Maint Schedule", " (Vehicle.NotInService=1 OR Vehicle.DocPreventativeMaintSchedule=1)")
      CheckClose2("Vehicle", "DocVehRegistration", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "Document:Veh Registration", " (Vehicle.NotInService=1 OR Vehicle.DocVehRegistration=1)")
      CheckClose2("Vehicle", "DocPAI", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "Document:PAI", " (Vehicle.NotInService=1 OR Vehicle.DocPAI=1)")
      CheckClose2("Vehicle", "DOCCabCard", "Vehicle.Unit + ' | ' + RIGHT(VIN,6) + ' | ' + UnitYear + ' ' + Make", "Vehicle", "Document:Registration/Cab Card", " (Vehicle.NotInService=1 OR Vehicle.DOCCabCard=1)")


      ' CCF and results issues close when the test is not completed or the document flag is set.
      ' Results issues also close for tests marked Not Tested.
      CheckClose2("DrugAlcoholTest", "CCF", "TestDate + ' - ' + DriverName", "Drug & Alcohol Test", "Drug & Alcohol Test: No CCF", " (DrugAlcoholTest.Completed=0 OR DrugAlcoholTest.CCF=1)")
      CheckClose2("DrugAlcoholTest", "Results", "TestDate + ' - ' + DriverName", "Drug & Alcohol Test", "Drug & Alcohol Test: No Test Results", " (DrugAlcoholTest.Completed=0 OR DrugAlcoholTest.Results=1 OR ISNULL(DrugAlcoholTest.Status,'')='Not Tested')")
      ' Roadside inspection issues close only on HaveCopy or EvidenceOfRepair; no status of the
      ' driver or vehicle closes them.
      CheckClose2("RoadsideInspection", "HaveCopy", "'Driver: ' + RoadsideInspection.DriverName + ' - ' + RoadsideInspection.InspectionDate", "Roadside Inspection", "No Copy of Roadside Inspection", " (RoadsideInspection.HaveCopy=1)")
      CheckClose2("RoadsideInspection", "EvidenceOfRepair", "'Driver: ' + RoadsideInspection.DriverName + ' - ' + RoadsideInspection.InspectionDate", "Roadside Inspection", "No Evidence of Corrective Action", " (RoadsideInspection.EvidenceOfRepair=1)")

      ' Closes Safety Score issues 30 days after entry, regardless of alert settings.
      CheckCloseSafetyScore()

      'Training
      ProcessByDate_Training("Training", "ExpireDate", "'Driver: ' + CASE WHEN DriverName IS NULL THEN ISNULL(Driver.LastName,'') + ', ' + ISNULL(Driver.FirstName,'') + ' ' + ISNULL(Driver.Suffix,'') ELSE DriverName END + ' - ' + TrainingTopic.Name",
                     "Training", "Training Expire",
                     " AND ISNULL(Driver.Terminated,0)=0 AND ISNULL(Driver.Suspended,0)=0 " &
                     "AND ISNULL(Driver.ApplicantOnly,0)=0 AND ISNULL(Driver.Unregulated,0)=0 AND ISNULL(Driver.DAOnly,0)=0 AND ISNULL(Training.Expires,0)=1 AND ISNULL(Driver.ID,0)<>0 ")

      ' ClosePhantomIssues covers issues whose item row is gone. The CheckClose queries left-join
      ' from issues to the item table, so for such issues the item columns are NULL and those
      ' conditions cannot close them.
      ClosePhantomIssues() 'Run after the CheckClose functions
      ' CloseDuplicateIssues considers only Open issues, so issues closed by the previous steps no
      ' longer count toward a duplicate group.
      CloseDuplicateIssues() 'Run after close phantom issue procedure
      ' Closes every open automatic Driver issue for terminated drivers, including items whose
      ' alert rows have AutoCloseIssue off.
      CheckCloseTermDriver()


      'Log the counts of this run
      SqlText = "INSERT INTO AutomationServer_Log (LogDate,CountEmails,CountIssues,CountIssuesClose) VALUES (GETDATE()," & Count_Emails & "," & Count_Issues & "," & Count_IssuesClose & ")"

      ' GetSyncDelay looks for this log row, so it must be written last. The counters are numeric
      ' and go straight into the statement.
      cmd.CommandText = SqlText
      cmd.ExecuteNonQuery()

      ' String.Format receives an already concatenated string with no format items, so it returns
      ' that string unchanged.
      Return String.Format("Auto Issues -  Issues Created: " & Count_Issues & " Issues Closed: " & Count_IssuesClose & " Emails: " & Count_Emails)

    Catch ex As Exception
      ' On failure the partial counts are still logged, so GetSyncDelay waits before retrying. If
      ' the error came before the connection opened, cmd has no connection and this insert fails
      ' silently; nothing is logged, and the next poll returns 0.
      Try
        cmd.CommandText = "INSERT INTO AutomationServer_Log (LogDate,CountEmails,CountIssues,CountIssuesClose) VALUES (GETDATE()," & Count_Emails & "," & Count_Issues & "," & Count_IssuesClose & ")"
        cmd.ExecuteNonQuery()
      Catch
      End Try
      ' Returns the exception text, including the method-name prefix each helper adds, as the run
      ' result instead of rethrowing.
      Return ex.ToString
    Finally
      ' Runs after both Return statements above, so the housekeeping connection is closed on
      ' success and on failure.
      cn.Close()

    End Try

  End Function

  ''' <summary>
  ''' Closes every open automatic issue whose AUTO_Item begins with "Safety Score:" once 30 days
  ''' have passed since EnteredDate, whether or not the underlying score changed.
  ''' </summary>
  Sub CheckCloseSafetyScore()
    ' 30 Days Missing Safety Score then close
    Dim cmd As New SqlCommand
    ' A second connection is needed because cmd's SqlDataReader keeps the first connection busy
    ' while cmd2 updates each row.
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300

      ' DATEADD moves EnteredDate 30 days forward, so an issue entered 30 days and one hour ago
      ' qualifies while one entered 29 days ago does not.
      SqlText = "SELECT ID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND AUTO_Item LIKE 'Safety Score: %' AND (DATEADD(day,30,Issues.EnteredDate)<GETDATE())"
      cmd.CommandText = SqlText

      ' The UPDATE appends a note to Description rather than replacing it. The same parameterized
      ' statement is used by every closing loop in this class.
      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      ' The parameters are created once, and their values are set again for each row inside the
      ' loop.
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0

      dr = cmd.ExecuteReader
      While dr.Read
        cmd2.Parameters("@IssueID").Value = dr("ID")
        ' The note is two line breaks after the existing text, and carries Now() converted to text
        ' with the process's current culture.
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1
      End While

      dr.Close()

      ' Restores the cursor set by Run; this line is reached only when no exception occurred.
      Cursor.Current = Cursors.Default

    Catch ex As Exception
      ' Wraps any failure with the method name and rethrows it, so Run stops and reports the
      ' error.
      Throw New Exception("CheckCloseSafetyScore: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try


  End Sub

  ''' <summary>
  ''' Closes all but the newest of each group of open issues that share ItemID, ItemDesc, ContractID
  ''' and AUTO_Item; the newest is the one with the highest ID.
  ''' </summary>
  Sub CloseDuplicateIssues()
    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300


      ' The derived table I2 groups open issues by item, description, contract, category and
      ' AUTO_Item, keeps only groups with more than one row, and exposes the highest ID as MaxID.
      SqlText = "SELECT Issues.ID FROM Issues LEFT JOIN (SELECT ItemID,ItemDesc,ContractID,Category,AUTO_Item,count(id) AS RecordCount,max(auto_date) AS MaxDate,MAX(ID) AS MaxID"
      SqlText &= " FROM Issues WHERE Status='Open'" &
                 " GROUP BY ItemID,ItemDesc,ContractID,Category,AUTO_Item HAVING count(ID)>1) I2 ON Issues.ItemID=I2.ItemID AND Issues.ItemDesc=I2.ItemDesc AND Issues.ContractID=I2.ContractID AND Issues.AUTO_Item=I2.AUTO_Item"
      ' Issues outside any duplicate group get a NULL MaxID and drop out, and MaxID<>ID excludes
      ' the survivor itself. For example, open issues 10, 15 and 22 with the same key give MaxID
      ' 22, so 10 and 15 are closed. The join uses equality, so issues with NULL in any join
      ' column never match and are never closed here.
      SqlText &= " WHERE I2.MaxID IS NOT NULL AND I2.MaxID<>Issues.ID ORDER BY I2.MaxID,Issues.ID"

      cmd.CommandText = SqlText

      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0

      dr = cmd.ExecuteReader
      ' Each returned ID gets the appended AUTO CLOSED note and adds one to Count_IssuesClose.
      While dr.Read

        cmd2.Parameters("@IssueID").Value = dr("ID")
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1
      End While

      dr.Close()

      Cursor.Current = Cursors.Default

    Catch ex As Exception
      ' The method name prefix tells Run's caller which closing step failed.
      Throw New Exception("CloseDuplicateIssues: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try


  End Sub

  ''' <summary>
  ''' Closes issues whose ItemID no longer points at an existing row in the table that matches their
  ''' Category, using one set-based UPDATE per category.
  ''' </summary>
  Sub ClosePhantomIssues()
    Dim cmd As New SqlCommand
    Dim SqlText As String
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      cn.Open()
      cmd.Connection = cn

      cmd.CommandTimeout = 300

      ' These statements filter on neither Status nor EnteredBy, so they also touch manually
      ' entered issues and set already closed ones again. They append no note and do not change
      ' Count_IssuesClose.
      SqlText = "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN Driver ON Issues.ItemID=Driver.ID WHERE Issues.Category='Driver' AND Driver.ID IS NULL;"
      SqlText &= "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN Vehicle ON Issues.ItemID=Vehicle.ID WHERE Issues.Category='Vehicle' AND Vehicle.ID IS NULL;"
      SqlText &= "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN RoadsideInspection ON Issues.ItemID=RoadsideInspection.ID WHERE Issues.Category='Roadside Inspection' AND RoadsideInspection.ID IS NULL;"
      SqlText &= "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN SafetyScore ON Issues.ItemID=SafetyScore.ID WHERE Issues.Category='Safety Score' AND SafetyScore.ID IS NULL;"
      SqlText &= "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN Accident ON Issues.ItemID=Accident.ID WHERE Issues.Category='Accident' AND Accident.ID IS NULL;"
      SqlText &= "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN DrugAlcoholTest ON Issues.ItemID=DrugAlcoholTest.ID WHERE Issues.Category='Drug & Alcohol Test' AND DrugAlcoholTest.ID IS NULL;"
      ' Registration document issues are matched under both category spellings.
      SqlText &= "UPDATE Issues SET Status='Closed' FROM Issues LEFT JOIN RegistrationDoc ON Issues.ItemID=RegistrationDoc.ID WHERE Issues.Category IN ('Registration Doc','Registration Document') AND RegistrationDoc.ID IS NULL;"
      cmd.CommandText = SqlText
      ' All seven statements run as one batch on one connection, within the 300-second timeout.
      cmd.ExecuteNonQuery()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("ClosePHantomIssues: " & ex.ToString)
    Finally
      cn.Close()
    End Try


  End Sub

  ''' <summary>
  ''' Closes every open automatic Driver-category issue whose driver is terminated, across all item
  ''' names and without consulting alert settings.
  ''' </summary>
  Sub CheckCloseTermDriver()

    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300

      ' The LEFT JOIN keeps issues whose driver row is missing, but ISNULL(Terminated,0)=1 filters
      ' those out and leaves them to ClosePhantomIssues. Driver.* is selected, but only IssueID is
      ' read.
      SqlText = "SELECT Driver.*,I1.IssueID FROM (SELECT ID AS IssueID,ItemID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND Category='Driver') I1 LEFT JOIN Driver ON I1.ItemID = Driver.ID "
      SqlText &= " WHERE ISNULL(Driver.Terminated,0)=1"
      cmd.CommandText = SqlText

      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0


      dr = cmd.ExecuteReader
      While dr.Read

        ' The issue ID is read through the IssueID alias because Driver.* also returns an ID
        ' column, which holds the driver's ID.
        cmd2.Parameters("@IssueID").Value = dr("IssueID")
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1

      End While

      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("CheckCloseTermDriver: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try

  End Sub
  ''' <summary>
  ''' Closes open automatic issues for one item when the caller's condition holds and
  ''' AutomationServer_Alert2 enables AutoCloseIssue for the item's contract, or for ContractID 0
  ''' when the contract has no row.
  ''' </summary>
  Sub CheckClose(ByVal pDBTable As String, ByVal pDBField As String, ByVal pDescField As String, ByVal pItemCategory As String, ByVal pItemName As String, ByVal PWhereClause As String)

    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300

      ' The comma join to Def is a cross join with the ContractID 0 row. If that default row is
      ' missing, the query returns nothing and no issue closes, even when a contract row exists.
      ' Issues whose item row is missing get a NULL ContractID, so only Def decides for them.
      SqlText = "SELECT " & pDBTable & ".*,I1.IssueID 
                    FROM (SELECT ID AS IssueID,ItemID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND AUTO_Item = @ItemName) I1 LEFT JOIN " & pDBTable & " ON I1.ItemID = " & pDBTable & ".ID 
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE ISNULL(AutomationServer_Alert2.AutoCloseIssue,Def.AutoCloseIssue)=1"

      ' The condition is wrapped in AND ( ), so unlike in ProcessByDate it may contain a top-level
      ' OR without widening the whole WHERE.
      If PWhereClause <> "" Then
        SqlText &= " AND (" & PWhereClause & ")"
      End If

      ' Ordering by ContractID only groups the closes per contract; nothing below depends on the
      ' order.
      SqlText &= " ORDER BY " & pDBTable & ".ContractID"

      cmd.CommandText = SqlText

      ' Both parameters are referenced by the Alert2 joins and the I1 subquery. Adding them after
      ' CommandText is set works because values are bound at execution.
      cmd.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd.Parameters.Add(New SqlParameter("@ItemName", SqlDbType.VarChar)).Value = pItemName

      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0


      ' The reader keeps cn busy while cmd2 runs each UPDATE on cn2.
      dr = cmd.ExecuteReader
      While dr.Read

        ' The issue ID is aliased IssueID so it cannot collide with the item table's own ID
        ' column.
        cmd2.Parameters("@IssueID").Value = dr("IssueID")
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1

      End While

      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("CheckClose: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try

  End Sub

  ''' <summary>
  ''' Like CheckClose but without AutomationServer_Alert2: every open automatic issue for the item
  ''' whose joined row meets the condition is closed.
  ''' </summary>
  Sub CheckClose2(ByVal pDBTable As String, ByVal pDBField As String, ByVal pDescField As String, ByVal pItemCategory As String, ByVal pItemName As String, ByVal PWhereClause As String)

    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300

      ' IIf adds WHERE only for a non-empty condition. The condition then sits after WHERE
      ' unparenthesized and forms the entire filter.
      SqlText = "SELECT " & pDBTable & ".*,I1.IssueID 
                    FROM (SELECT ID AS IssueID,ItemID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND AUTO_Item = @ItemName) I1 LEFT JOIN " & pDBTable & " ON I1.ItemID = " & pDBTable & ".ID 
                    " & IIf(PWhereClause <> "", "WHERE " & PWhereClause, "") & " ORDER BY " & pDBTable & ".ContractID"

      cmd.CommandText = SqlText

      cmd.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd.Parameters.Add(New SqlParameter("@ItemName", SqlDbType.VarChar)).Value = pItemName

      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0

      ' Same row loop as CheckClose: each returned issue gets the AUTO CLOSED note on cn2 while
      ' the reader holds cn.
      dr = cmd.ExecuteReader
      While dr.Read

        cmd2.Parameters("@IssueID").Value = dr("IssueID")
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1

      End While


      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("CheckCLose2: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try


  End Sub
  
  ''' <summary>
  ''' Creates one open Medium-priority issue per qualifying driver in an active contract that has no
  ''' Open or Non-Resolvable automatic issue for ItemName. DescField becomes the issue text and
  ''' Category the issue category.
  ''' </summary>
  Sub ProcessDriverDoc(ByVal Category As String, ByVal ItemName As String, ByVal DescField As String,
                       ByVal WhereClause As String)
    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)

    Dim tmpDescField As String = ""
    Dim tmpIssueDate As DateTime = Date.Now.Date
    Dim tmpDueDate As DateTime = Date.Now.Date
    Dim tmpStatus As String = ""
    Dim tmpPriority As String = ""

    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300

      'Get Driver Information
      SqlText = "SELECT Driver.ContractID,Driver.ID,ISNULL(Driver.FirstName,'') AS FirstName,ISNULL(Driver.MiddleName,'') AS MiddleName,ISNULL(Driver.LastName,'') AS LastName,ISNULL(Driver.Suffix,'') AS Suffix,
                ISNULL((SELECT TOP 1 DueDays FROM AutomationServer_DocIssues WHERE Category='" & Category & "' AND Item='" & ItemName & "'),0) AS DueDays
                From Driver LEFT Join ServiceContract On Driver.ContractID=ServiceContract.ID
                LEFT JOIN (Select ID As IssueID,ItemID FROM Issues WHERE (Status='Open' OR Status='Non-Resolvable') AND EnteredBy = 'AUTO SERVER' AND AUTO_Item = '" & ItemName & "') I1 ON Driver.ID =I1.ItemID
                LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                WHERE ServiceContract.Status='Active' AND ISNULL(I1.IssueID,0)=0
                AND NOT (ISNULL(Driver.PreQual,0)=1 AND ISNULL(Driver.DPQHired,0)=0)
                AND ISNULL(Driver.Suspended,0)=0
                AND ISNULL(Driver.Terminated,0)=0
                AND ISNULL(Driver.DAOnly,0)=0
                AND ISNULL(Driver.applicantOnly,0)=0
                AND ISNULL(Driver.Unregulated,0)=0 " & WhereClause

      ' The query excludes pre-qualified drivers not yet hired, and drivers who are suspended,
      ' terminated, D/A-only, applicant-only or unregulated, then appends WhereClause. A
      ' Non-Resolvable issue also blocks creation, so marking an issue Non-Resolvable stops it
      ' from reappearing; closing it lets the next run recreate it if the condition still holds.
      ' DueDays comes from the first AutomationServer_DocIssues row for the category and item, or
      ' is 0 when there is none.
      cmd.CommandText = SqlText

      dr = cmd.ExecuteReader

      While dr.Read

        ' The display text is LastName, FirstName MiddleName, followed by a comma and the Suffix
        ' when Suffix is non-empty. The SELECT has already turned NULL name parts into empty
        ' strings.
        tmpDescField = "Driver: " & dr("LastName") & ", " & dr("FirstName") & " " & dr("MiddleName") & IIf(dr("Suffix") <> "", ", " & dr("Suffix"), "")

        tmpIssueDate = Date.Now.Date
        ' With DueDays 30 the issue is due 30 days after today; with DueDays 0 it is due today.
        ' The same date is stored as Auto_Date.
        tmpDueDate = DateAdd("d", dr("DueDays"), Date.Now.Date)
        tmpStatus = "Open"
        tmpPriority = "Medium"

        ' Values are concatenated into the statement. Apostrophes are removed from the driver text
        ' and doubled in DescField, and the dates are converted to text with the process's current
        ' culture, which the server must then parse.
        SqlText = "INSERT INTO Issues (ContractID,Category,ItemID,ItemDesc,IssueDate,DueDate,Description,Status,Priority,EnteredBy,EnteredDate,EditedBy,EditedDate,AUTO_Item,Auto_Date)
                            VALUES (" & dr("ContractID") & ",'" & Category & "'," & dr("ID") & ",'" & Replace(tmpDescField, "'", "") & "','" & tmpIssueDate & "',
                            '" & tmpDueDate & "','" & Replace(DescField, "'", "''") & "','" & tmpStatus & "','" & tmpPriority & "','AUTO SERVER',GETDATE(),
                            'AUTO SERVER NEW',GETDATE(),'" & ItemName & "','" & tmpDueDate & "')"

        cmd2.CommandText = SqlText
        cmd2.ExecuteNonQuery()
        ' Counts each inserted row toward the run's issue total.
        Count_Issues += 1

      End While

      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("ProcessDriverDoc: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try


  End Sub
  ''' <summary>
  ''' Same flow as ProcessDriverDoc, but for Accident rows in active contracts and without the
  ''' driver-status filters. WhereClause is appended directly, so it starts with AND.
  ''' </summary>
  Sub ProcessAccident(ByVal Category As String, ByVal ItemName As String, ByVal DescField As String,
                       ByVal WhereClause As String)
    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)

    Dim tmpDescField As String = ""
    Dim tmpIssueDate As DateTime = Date.Now.Date
    Dim tmpDueDate As DateTime = Date.Now.Date
    Dim tmpStatus As String = ""
    Dim tmpPriority As String = ""

    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300

      'Get Accident Information
      SqlText = "SELECT Accident.ContractID,Accident.ID,Accident.DriverName,Accident.AccidentDate,
                ISNULL((SELECT TOP 1 DueDays FROM AutomationServer_DocIssues WHERE Category='" & Category & "' AND Item='" & ItemName & "'),0) AS DueDays
                From Accident LEFT Join ServiceContract On Accident.ContractID=ServiceContract.ID
                LEFT JOIN (Select ID As IssueID,ItemID FROM Issues WHERE (Status='Open' OR Status='Non-Resolvable') AND EnteredBy = 'AUTO SERVER' AND AUTO_Item = '" & ItemName & "') I1 ON Accident.ID =I1.ItemID
                LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                WHERE ServiceContract.Status='Active' AND ISNULL(I1.IssueID,0)=0" & WhereClause

      cmd.CommandText = SqlText

      dr = cmd.ExecuteReader

      While dr.Read

        ' The issue's item text is the accident date as MM/dd/yyyy, followed by DriverName.
        tmpDescField = Format(dr("AccidentDate"), "MM/dd/yyyy") & " - " & dr("DriverName")

        tmpIssueDate = Date.Now.Date
        ' The due date is today plus DueDays for this category and item, or today when
        ' AutomationServer_DocIssues has no row.
        tmpDueDate = DateAdd("d", dr("DueDays"), Date.Now.Date)
        tmpStatus = "Open"
        tmpPriority = "Medium"

        SqlText = "INSERT INTO Issues (ContractID,Category,ItemID,ItemDesc,IssueDate,DueDate,Description,Status,Priority,EnteredBy,EnteredDate,EditedBy,EditedDate,AUTO_Item,Auto_Date)
                            VALUES (" & dr("ContractID") & ",'" & Category & "'," & dr("ID") & ",'" & Replace(tmpDescField, "'", "") & "','" & tmpIssueDate & "',
                            '" & tmpDueDate & "','" & Replace(DescField, "'", "''") & "','" & tmpStatus & "','" & tmpPriority & "','AUTO SERVER',GETDATE(),
                            'AUTO SERVER NEW',GETDATE(),'" & ItemName & "','" & tmpDueDate & "')"

        cmd2.CommandText = SqlText
        cmd2.ExecuteNonQuery()
        Count_Issues += 1

      End While

      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("ProcessAccident: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try


  End Sub
  ''' <summary>
  ''' Handles one dated item in three passes over pDBTable. The first closes open automatic issues
  ''' whose date has moved beyond the issue window, the second queues reminder emails for dates
  ''' inside the email window, and the third creates issues for dates inside the issue window. Each
  ''' pass cross-joins the ContractID 0 alert row as Def, so it produces nothing without that row.
  ''' PWhereClause is appended without parentheses, so it must start with AND and must not contain a
  ''' top-level OR.
  ''' </summary>
  Sub ProcessByDate(ByVal pDBTable As String, ByVal pDBField As String, ByVal pDescField As String, ByVal pItemCategory As String, ByVal pItemName As String, ByVal PWhereClause As String)

    Dim tmpTestName As String = ""
    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim cmd3 As New SqlCommand
    Dim cmd4 As New SqlCommand
    Dim cmd5 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    ' cn carries each SELECT's reader, while cmd2 through cmd5 all run on cn2, so inserts and
    ' updates can execute while a reader is open.
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim tmpEmailSubject As String = ""
    Dim tmpEmailBody As String = ""
    Dim tmpEmailTo As String = ""
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd3.Connection = cn2
      cmd4.Connection = cn2
      cmd5.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300
      cmd3.CommandTimeout = 300
      cmd4.CommandTimeout = 300
      cmd5.CommandTimeout = 300

      'AUTO CLOSE 

      SqlText = "SELECT " & pDBTable & ".*,I1.IssueID 
                    FROM (SELECT ID AS IssueID,ItemID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND CASE WHEN AUTO_Item='COV Expire' THEN 'Annual Review of Driving Record Expires' ELSE AUTO_Item END = @ItemName) I1 LEFT JOIN " & pDBTable & " ON I1.ItemID = " & pDBTable & ".ID 
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE " & pDBTable & "." & pDBField & " > DATEADD(DAY,ISNULL(AutomationServer_Alert2.CreateIssueDaysInAdvance,Def.CreateIssueDaysInAdvance),GETDATE())
                    AND ISNULL(AutomationServer_Alert2.AutoCloseIssue,Def.AutoCloseIssue)=1
                    ORDER BY " & pDBTable & ".ContractID"
      ' Close pass: open automatic issues for this item, with legacy COV Expire rows treated as
      ' the current name, are closed when the item date is later than today plus
      ' CreateIssueDaysInAdvance and AutoCloseIssue is on. For example, with a 30-day window, a
      ' renewal that moves the date 60 days out closes the issue on the next run. PWhereClause is
      ' not applied in this pass.
      cmd.CommandText = SqlText

      ' @Category and @ItemName stay on cmd for all three SELECTs, because each later query reuses
      ' this command with new text.
      cmd.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd.Parameters.Add(New SqlParameter("@ItemName", SqlDbType.VarChar)).Value = pItemName

      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0

      dr = cmd.ExecuteReader
      While dr.Read

        cmd2.Parameters("@IssueID").Value = dr("IssueID")
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1

      End While

      dr.Close()

      SqlText = "SELECT " & pDBTable & ".*," & pDescField & " AS tmpDescField,Customer.Name AS CustomerName,
                    ISNULL(AutomationServer_Alert2.EmailContractSpecialist,Def.EmailContractSpecialist) AS EmailContractSpecialist,
                    ISNULL(AutomationServer_Alert2.EmailClient,Def.EmailClient) AS EmailClient,
                    ISNULL(AutomationServer_Alert2.EmailDriver,Def.EmailDriver) AS EmailDriver,
                    ISNULL(ServiceContract.EnableDirectDriverNotificationEmails,0) AS EnableDirectDriverNotificationEmails,
                    ISNULL(AutomationServer_Alert2.IssuePriority,Def.IssuePriority) AS IssuePriority,
                    ISNULL(AutomationServer_Alert2.EmailSubject,Def.EmailSubject) AS EmailSubject,
                    ISNULL(AutomationServer_Alert2.EmailBody,Def.EmailBody) AS EmailBody
                    FROM " & pDBTable & " LEFT JOIN ServiceContract ON " & pDBTable & ".ContractID = ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID 
                    LEFT JOIN (SELECT ID AS EmailID,ItemID,ItemKey FROM AutomationServer_Emails WHERE Category = @Category AND CASE WHEN Item='COV Expire' THEN 'Annual Review of Driving Record Expires' ELSE Item END = @ItemName) PrevEmails ON " & pDBTable & ".ID=PrevEmails.ItemID AND CAST(PrevEmails.ItemKey AS DATE)=CAST(" & pDBTable & "." & pDBField & " AS DATE)
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE ISNULL(ServiceContract.DisableEmailNotifications,0)<>1 AND ServiceContract.Status='Active' AND ISNULL(PrevEmails.EmailID,0)=0  
                    AND (ISNULL(AutomationServer_Alert2.EmailContractSpecialist,Def.EmailContractSpecialist)=1 OR ISNULL(AutomationServer_Alert2.EmailClient,Def.EmailClient)=1 OR (ISNULL(AutomationServer_Alert2.EmailDriver,Def.EmailDriver)=1 OR ISNULL(ServiceContract.EnableDirectDriverNotificationEmails,0)=1))
                    AND " & pDBTable & "." & pDBField & " <= DATEADD(DAY,ISNULL(AutomationServer_Alert2.DaysInAdvance,Def.DaysInAdvance),GETDATE())                     
                    " & PWhereClause & " Order BY " & pDBTable & ".ContractID"
      ' Email pass: selects items in active contracts with email not disabled, whose date is
      ' within DaysInAdvance of today, that have at least one recipient switch on, and that have
      ' no AutomationServer_Emails record for the same item and the same date (ItemKey compared as
      ' a date). For example, with DaysInAdvance 45, a date 40 days out qualifies; once recorded,
      ' it is skipped until the date changes.
      cmd.CommandText = SqlText

      ' Messages are only queued in AutomationServer_EmailsSent with EmailSent set to 0; nothing
      ' in this method delivers them.
      SqlText = "INSERT INTO AutomationServer_EmailsSent (EmailFrom,EmailFromName,EmailTo,EmailSubject,EmailBody,EmailSent,ContractID) 
                        VALUES(@EmailFrom,@EmailFromName,@EmailTo,@EmailSubject,@EmailBody,0,@ContractID)"

      cmd3.CommandText = SqlText
      ' The sender address and name come from the company settings captured when the instance was
      ' created.
      cmd3.Parameters.Add(New SqlParameter("@EmailFrom", SqlDbType.VarChar)).Value = settings.automationServerEmailFrom
      cmd3.Parameters.Add(New SqlParameter("@EmailFromName", SqlDbType.VarChar)).Value = settings.automationServerEmailUser
      cmd3.Parameters.Add(New SqlParameter("@EmailTo", SqlDbType.VarChar)).Value = ""
      cmd3.Parameters.Add(New SqlParameter("@EmailSubject", SqlDbType.VarChar)).Value = ""
      cmd3.Parameters.Add(New SqlParameter("@EmailBody", SqlDbType.VarChar)).Value = ""
      cmd3.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0

      ' Each processed item gets one AutomationServer_Emails record keyed by its date, which the
      ' email query's PrevEmails join uses to prevent repeats. ContractManager is written as 0.
      SqlText = "INSERT INTO AutomationServer_Emails (EmailDate,Category,Item,ItemID,ItemKey,ContractManager,ContractSpecialist,Client,Driver,ContractID) 
                            VALUES(GETDATE(),@Category,@Item,@ItemID,@ItemKey,0,@ContractSpecialist,@Client,@Driver,@ContractID)"
      cmd4.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd4.Parameters.Add(New SqlParameter("@Item", SqlDbType.VarChar)).Value = pItemName
      cmd4.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0
      cmd4.Parameters.Add(New SqlParameter("@ItemKey", SqlDbType.VarChar)).Value = ""
      cmd4.Parameters.Add(New SqlParameter("@ContractSpecialist", SqlDbType.Bit)).Value = False
      cmd4.Parameters.Add(New SqlParameter("@Client", SqlDbType.Bit)).Value = False
      cmd4.Parameters.Add(New SqlParameter("@Driver", SqlDbType.Bit)).Value = False
      cmd4.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0

      cmd4.CommandText = SqlText

      ' Rows arrive in ContractID order. For each row the subject and body are built, up to three
      ' messages are queued, and then the record is written.
      dr = cmd.ExecuteReader
      While dr.Read

        ' In the subject, #DATE# becomes the item date as MM/dd/yyyy, and #DESCRIPTION# becomes
        ' the SQL-built description.
        tmpEmailSubject = dr("EmailSubject")
        tmpEmailSubject = tmpEmailSubject.Replace("#DATE#", Format(dr(pDBField), "MM/dd/yyyy"))
        tmpEmailSubject = tmpEmailSubject.Replace("#DESCRIPTION#", dr("tmpDescField"))

        ' The body starts with the client name, item ID and description lines, followed by the
        ' template and then a row of asterisks.
        tmpEmailBody = "Client: " & dr("CustomerName") & vbCrLf
        tmpEmailBody += "Item ID: " & dr("ID") & vbCrLf
        tmpEmailBody += dr("tmpDescField") & vbCrLf & vbCrLf
        ' Here #DATE# is replaced by the raw column value, converted to text by late binding with
        ' the current culture, so the body may show a time part that the subject does not.
        tmpEmailBody += dr("EmailBody").Replace("#DATE#", dr(pDBField)) & vbCrLf
        tmpEmailBody += "******************************************************" & vbCrLf
        ' #DESCRIPTION# is replaced after the body is assembled, so every occurrence in the
        ' template is covered.
        tmpEmailBody = tmpEmailBody.Replace("#DESCRIPTION#", dr("tmpDescField"))

        ' Only the drug and alcohol test item fills #TESTNAME#, with the type and reason names
        ' joined by a colon. The Other Date branch changes nothing, and for other items any
        ' #TESTNAME# text stays as written.
        If pItemName = "Drug/Alcohol Test Due" Then
          tmpTestName = GetDrugTestTypeName(dr("TestTypeID"), dr("TestReasonID"))
          tmpEmailSubject = tmpEmailSubject.Replace("#TESTNAME#", tmpTestName)
          tmpEmailBody = tmpEmailBody.Replace("#TESTNAME#", tmpTestName)
        ElseIf pItemName = "Other Date" Then
        End If

        ' The same cmd3 is reused for up to three recipients; only the To, subject and body values
        ' change between them.
        cmd3.Parameters("@ContractID").Value = dr("ContractID")

        ' Each recipient kind is queued only when its switch is on and its lookup returns a
        ' non-empty, semicolon-separated list. The subject is prefixed with the customer name.
        If dr("EmailContractSpecialist") Then
          tmpEmailTo = GetContractSpecialistEmail(dr("ContractID"))

          If tmpEmailTo <> "" Then
            cmd3.Parameters("@EmailTo").Value = tmpEmailTo
            cmd3.Parameters("@EmailSubject").Value = dr("CustomerName") & " - " & tmpEmailSubject
            cmd3.Parameters("@EmailBody").Value = tmpEmailBody
            cmd3.ExecuteNonQuery()
          End If

        End If

        ' For ordinary categories, client staff are filtered by the opt-in column that fits the
        ' category and item. For category Issue the row is itself an issue, so its own Category
        ' and AUTO_Item choose the opt-in column instead.
        If dr("EmailClient") Then
          If pItemCategory <> "Issue" Then
            tmpEmailTo = GetClientEmailAddress(dr("ContractID"), pItemCategory, pItemName)
          Else
            ' A NULL AUTO_Item is passed as an empty string, which matches only the branches of
            ' GetClientEmailAddress that do not test the item name.
            If Not dr("AUTO_Item") Is DBNull.Value Then
              tmpEmailTo = GetClientEmailAddress(dr("ContractID"), GetClientEmailAddressForIssue(dr("ContractID"), dr("ID")), IIf(dr("AUTO_Item") <> "", dr("AUTO_Item"), ""))
            Else
              tmpEmailTo = GetClientEmailAddress(dr("ContractID"), GetClientEmailAddressForIssue(dr("ContractID"), dr("ID")), "")
            End If
          End If

          If tmpEmailTo <> "" Then
            cmd3.Parameters("@EmailTo").Value = tmpEmailTo
            cmd3.Parameters("@EmailSubject").Value = dr("CustomerName") & " - " & tmpEmailSubject
            cmd3.Parameters("@EmailBody").Value = tmpEmailBody
            cmd3.ExecuteNonQuery()
          End If

        End If

        ' Driver mail needs both the alert's EmailDriver switch and the contract's
        ' EnableDirectDriverNotificationEmails. The email query admits rows with either one, so a
        ' row may pass with only one set and queue no driver message. Vehicles resolve to their
        ' dedicated driver; other categories leave the address empty.
        If dr("EmailDriver") And dr("EnableDirectDriverNotificationEmails") Then

          tmpEmailTo = ""
          If pItemCategory = "Driver" Then
            tmpEmailTo = GetDriverEmailAddress("Driver", dr("ID"))
          ElseIf pItemCategory = "Vehicle" Then
            tmpEmailTo = GetDriverEmailAddress("Vehicle", dr("ID"))
          End If

          If tmpEmailTo <> "" Then
            cmd3.Parameters("@EmailTo").Value = tmpEmailTo
            cmd3.Parameters("@EmailSubject").Value = dr("CustomerName") & " - " & tmpEmailSubject
            cmd3.Parameters("@EmailBody").Value = tmpEmailBody
            cmd3.ExecuteNonQuery()
          End If

        End If


        ' The record is written even when every address lookup came back empty, so the item is not
        ' retried for the same date.
        cmd4.Parameters("@ItemID").Value = dr("ID")
        cmd4.Parameters("@ItemKey").Value = dr(pDBField)
        cmd4.Parameters("@ContractSpecialist").Value = dr("EmailContractSpecialist")
        cmd4.Parameters("@Client").Value = dr("EmailClient")
        ' The Driver column records whether both driver switches were on, not whether a driver
        ' message was queued.
        cmd4.Parameters("@Driver").Value = IIf(dr("EmailDriver") And dr("EnableDirectDriverNotificationEmails"), True, False)
        cmd4.Parameters("@ContractID").Value = dr("ContractID")
        cmd4.ExecuteNonQuery()

        ' Counts recorded items, not queued messages.
        Count_Emails = Count_Emails + 1
      End While
      dr.Close()

      'NOW CREATE THE AUTO ISSUES
      SqlText = "SELECT " & pDBTable & ".*," & pDescField & " AS tmpDescField,Customer.Name AS CustomerName,
                    ISNULL(AutomationServer_Alert2.EmailContractSpecialist,Def.EmailContractSpecialist) AS EmailContractSpecialist,
                    ISNULL(AutomationServer_Alert2.EmailClient,Def.EmailClient) AS EmailClient,
                    ISNULL(AutomationServer_Alert2.EmailDriver,Def.EmailDriver) AS EmailDriver,
                    ISNULL(AutomationServer_Alert2.IssuePriority,Def.IssuePriority) AS IssuePriority,
                    ISNULL(AutomationServer_Alert2.EmailSubject,Def.EmailSubject) AS EmailSubject,
                    ISNULL(AutomationServer_Alert2.EmailBody,Def.EmailBody) AS EmailBody
                    FROM " & pDBTable & " LEFT JOIN ServiceContract ON " & pDBTable & ".ContractID = ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID 
                    LEFT JOIN (SELECT ID AS IssueID,AUTO_Date,ItemID FROM Issues WHERE EnteredBy = 'AUTO SERVER' AND CASE WHEN AUTO_Item='COV Expire' THEN 'Annual Review of Driving Record Expires' ELSE AUTO_Item END = @ItemName AND Status IN ('Non-Resolvable','Open')) tmpIssue ON " & pDBTable & ".ID=tmpIssue.ItemID AND CONVERT(VARCHAR," & pDBTable & "." & pDBField & ",101)=CONVERT(VARCHAR,tmpIssue.AUTO_Date,101)
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE ServiceContract.Status='Active' AND ISNULL(tmpIssue.IssueID,0)=0 AND " & pDBTable & "." & pDBField & " <= DATEADD(DAY,ISNULL(AutomationServer_Alert2.CreateIssueDaysInAdvance,Def.CreateIssueDaysInAdvance),GETDATE()) AND ISNULL(AutomationServer_Alert2.CreateIssue,Def.CreateIssue)=1
                    " & PWhereClause & " Order BY " & pDBTable & ".ContractID"
      ' Issue pass: selects items in active contracts, dated within CreateIssueDaysInAdvance of
      ' today, with CreateIssue on, and with no Open or Non-Resolvable automatic issue for the
      ' same item whose AUTO_Date shows the same day (both sides converted with style 101). A
      ' renewed date therefore does not match the old issue, so a new issue is created while the
      ' old one waits for the close pass. Disabled email notifications do not affect this pass.
      cmd.CommandText = SqlText

      ' IssueDate is the server's current date. DueDate and AUTO_Date both take the item date,
      ' which the duplicate check above compares against.
      SqlText = "INSERT INTO Issues (ContractID,Category,ItemID,ItemDesc,IssueDate,DueDate,Description,Status,Priority,EnteredBy,EnteredDate,EditedBy,EditedDate,AUTO_Item,Auto_Date)
                            VALUES (@ContractID,@Category,@ItemID,@ItemDescription,CONVERT(DATE, GETDATE()),@IssueDueDate,@IssueDescription,@Status,@Priority,'AUTO SERVER',GETDATE(),'AUTO SERVER NEW',GETDATE(),@ItemName,@IssueDueDate)"

      cmd5.CommandText = SqlText
      cmd5.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
      cmd5.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      ' ItemID is sent as VarChar and converted by the server to the column's type.
      cmd5.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@IssueDate", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@IssueDueDate", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@IssueDescription", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@Status", SqlDbType.VarChar)).Value = "Open"
      cmd5.Parameters.Add(New SqlParameter("@Priority", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@ItemName", SqlDbType.VarChar)).Value = pItemName


      dr = cmd.ExecuteReader
      While dr.Read
        ' For the test item, the test name is looked up for each row. For any other item
        ' tmpTestName stays empty throughout this call, so #TESTNAME# becomes empty text in the
        ' issue description.
        If pItemName = "Drug/Alcohol Test Due" Then
          tmpTestName = GetDrugTestTypeName(dr("TestTypeID"), dr("TestReasonID"))
        ElseIf pItemName = "Other Date" Then
        End If
        cmd5.Parameters("@ContractID").Value = dr("ContractID")
        cmd5.Parameters("@ItemID").Value = dr("ID")
        cmd5.Parameters("@ItemDescription").Value = dr("tmpDescField")
        ' The date is sent as MM/dd/yyyy text for the server to convert.
        cmd5.Parameters("@IssueDueDate").Value = Format(dr(pDBField), "MM/dd/yyyy")
        ' The issue text is the email body template with #DATE#, #DESCRIPTION# and #TESTNAME#
        ' filled in and (AUTO ISSUE) in front; the email's header lines are not included.
        cmd5.Parameters("@IssueDescription").Value = "(AUTO ISSUE) " & dr("EmailBody").Replace("#DATE#", Format(dr(pDBField), "MM/dd/yyyy")).replace("#DESCRIPTION#", dr("tmpDescField")).Replace("#TESTNAME#", tmpTestName)
        cmd5.Parameters("@Priority").Value = dr("IssuePriority")
        cmd5.ExecuteNonQuery()

        Count_Issues += 1
      End While
      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("ProcessByDate: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Training version of ProcessByDate, with the same close, email and issue passes. Its email and
  ''' issue queries join Driver through DriverID and TrainingTopic through TopicID, so pDescField
  ''' and PWhereClause can use them. It has no COV Expire name mapping, and issue descriptions get
  ''' no #TESTNAME# substitution.
  ''' </summary>
  Sub ProcessByDate_Training(ByVal pDBTable As String, ByVal pDBField As String, ByVal pDescField As String, ByVal pItemCategory As String, ByVal pItemName As String, ByVal PWhereClause As String)

    Dim tmpTestName As String = ""
    Dim cmd As New SqlCommand
    Dim cmd2 As New SqlCommand
    Dim cmd3 As New SqlCommand
    Dim cmd4 As New SqlCommand
    Dim cmd5 As New SqlCommand
    Dim SqlText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim cn2 As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim tmpEmailSubject As String = ""
    Dim tmpEmailBody As String = ""
    Dim tmpEmailTo As String = ""
    Try

      cn.Open()
      cn2.Open()
      cmd.Connection = cn
      cmd2.Connection = cn2
      cmd3.Connection = cn2
      cmd4.Connection = cn2
      cmd5.Connection = cn2
      cmd.CommandTimeout = 300
      cmd2.CommandTimeout = 300
      cmd3.CommandTimeout = 300
      cmd4.CommandTimeout = 300
      cmd5.CommandTimeout = 300

      'AUTO CLOSE 

      SqlText = "SELECT " & pDBTable & ".*,I1.IssueID 
                    FROM (SELECT ID AS IssueID,ItemID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND AUTO_Item = @ItemName) I1 LEFT JOIN " & pDBTable & " ON I1.ItemID = " & pDBTable & ".ID 
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE " & pDBTable & "." & pDBField & " > DATEADD(DAY,ISNULL(AutomationServer_Alert2.CreateIssueDaysInAdvance,Def.CreateIssueDaysInAdvance),GETDATE())
                    AND ISNULL(AutomationServer_Alert2.AutoCloseIssue,Def.AutoCloseIssue)=1
                    ORDER BY " & pDBTable & ".ContractID"
      ' This pass uses neither the Driver join nor the caller's clause, so training issues close
      ' here only when the expiry date moves beyond the issue window.
      cmd.CommandText = SqlText

      cmd.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd.Parameters.Add(New SqlParameter("@ItemName", SqlDbType.VarChar)).Value = pItemName

      SqlText = "UPDATE Issues SET Description = Description + @ItemDescription,Status = @IssueStatus,EditedBy='AUTO SERVER NEW',EditedDate=GETDATE() WHERE ID = @IssueID"
      cmd2.CommandText = SqlText
      cmd2.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd2.Parameters.Add(New SqlParameter("@IssueStatus", SqlDbType.VarChar)).Value = "Closed"
      cmd2.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = 0

      dr = cmd.ExecuteReader
      While dr.Read

        cmd2.Parameters("@IssueID").Value = dr("IssueID")
        cmd2.Parameters("@ItemDescription").Value = vbCrLf & vbCrLf & "(AUTO CLOSED " & Now() & ")"
        cmd2.ExecuteNonQuery()
        Count_IssuesClose += 1

      End While

      dr.Close()

      'NOW CREATE AND SEND LIST OF ITEMS

      SqlText = "SELECT " & pDBTable & ".*," & pDescField & " AS tmpDescField,Customer.Name AS CustomerName,
                    ISNULL(AutomationServer_Alert2.EmailContractSpecialist,Def.EmailContractSpecialist) AS EmailContractSpecialist,
                    ISNULL(AutomationServer_Alert2.EmailClient,Def.EmailClient) AS EmailClient,
                    ISNULL(AutomationServer_Alert2.EmailDriver,Def.EmailDriver) AS EmailDriver,
                    ISNULL(ServiceContract.EnableDirectDriverNotificationEmails,0) AS EnableDirectDriverNotificationEmails,
                    ISNULL(AutomationServer_Alert2.IssuePriority,Def.IssuePriority) AS IssuePriority,
                    ISNULL(AutomationServer_Alert2.EmailSubject,Def.EmailSubject) AS EmailSubject,
                    ISNULL(AutomationServer_Alert2.EmailBody,Def.EmailBody) AS EmailBody
                    FROM " & pDBTable & " LEFT JOIN ServiceContract ON " & pDBTable & ".ContractID = ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID 
                    LEFT JOIN (SELECT ID AS EmailID,ItemID,ItemKey FROM AutomationServer_Emails WHERE Category = @Category AND Item = @ItemName) PrevEmails ON " & pDBTable & ".ID=PrevEmails.ItemID AND CAST(PrevEmails.ItemKey AS DATE)=CAST(" & pDBTable & "." & pDBField & " AS DATE)
                    LEFT JOIN Driver On " & pDBTable & ".DriverID = Driver.ID
                    LEFT JOIN TrainingTopic On " & pDBTable & ".TopicID=TrainingTopic.ID
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE ISNULL(ServiceContract.DisableEmailNotifications,0)<>1 AND ServiceContract.Status='Active' AND ISNULL(PrevEmails.EmailID,0)=0 
                    AND (ISNULL(AutomationServer_Alert2.EmailContractSpecialist,Def.EmailContractSpecialist)=1 OR ISNULL(AutomationServer_Alert2.EmailClient,Def.EmailClient)=1 OR (ISNULL(AutomationServer_Alert2.EmailDriver,Def.EmailDriver)=1 OR ISNULL(ServiceContract.EnableDirectDriverNotificationEmails,0)=1))
                    AND " & pDBTable & "." & pDBField & " <= DATEADD(DAY,ISNULL(AutomationServer_Alert2.DaysInAdvance,Def.DaysInAdvance),GETDATE())                     
                    " & PWhereClause & " Order BY " & pDBTable & ".ContractID"
      ' Email pass for training records. The Driver and TrainingTopic joins feed the description,
      ' and the caller's clause keeps only records with Expires set and a linked driver in the
      ' active regulated pool.
      cmd.CommandText = SqlText

      SqlText = "INSERT INTO AutomationServer_EmailsSent (EmailFrom,EmailFromName,EmailTo,EmailSubject,EmailBody,EmailSent,ContractID) 
                        VALUES(@EmailFrom,@EmailFromName,@EmailTo,@EmailSubject,@EmailBody,0,@ContractID)"

      cmd3.CommandText = SqlText
      cmd3.Parameters.Add(New SqlParameter("@EmailFrom", SqlDbType.VarChar)).Value = settings.automationServerEmailFrom
      cmd3.Parameters.Add(New SqlParameter("@EmailFromName", SqlDbType.VarChar)).Value = settings.automationServerEmailUser
      cmd3.Parameters.Add(New SqlParameter("@EmailTo", SqlDbType.VarChar)).Value = ""
      cmd3.Parameters.Add(New SqlParameter("@EmailSubject", SqlDbType.VarChar)).Value = ""
      cmd3.Parameters.Add(New SqlParameter("@EmailBody", SqlDbType.VarChar)).Value = ""
      cmd3.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0

      SqlText = "INSERT INTO AutomationServer_Emails (EmailDate,Category,Item,ItemID,ItemKey,ContractManager,ContractSpecialist,Client,Driver,ContractID) 
                            VALUES(GETDATE(),@Category,@Item,@ItemID,@ItemKey,0,@ContractSpecialist,@Client,@Driver,@ContractID)"
      cmd4.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd4.Parameters.Add(New SqlParameter("@Item", SqlDbType.VarChar)).Value = pItemName
      cmd4.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0
      cmd4.Parameters.Add(New SqlParameter("@ItemKey", SqlDbType.VarChar)).Value = ""
      cmd4.Parameters.Add(New SqlParameter("@ContractSpecialist", SqlDbType.Bit)).Value = False
      cmd4.Parameters.Add(New SqlParameter("@Client", SqlDbType.Bit)).Value = False
      cmd4.Parameters.Add(New SqlParameter("@Driver", SqlDbType.Bit)).Value = False
      cmd4.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0

      cmd4.CommandText = SqlText

      dr = cmd.ExecuteReader
      While dr.Read

        tmpEmailSubject = dr("EmailSubject")
        tmpEmailSubject = tmpEmailSubject.Replace("#DATE#", Format(dr(pDBField), "MM/dd/yyyy"))
        tmpEmailSubject = tmpEmailSubject.Replace("#DESCRIPTION#", dr("tmpDescField"))

        tmpEmailBody = "Client: " & dr("CustomerName") & vbCrLf
        tmpEmailBody += "Item ID: " & dr("ID") & vbCrLf
        tmpEmailBody += dr("tmpDescField") & vbCrLf & vbCrLf
        tmpEmailBody += dr("EmailBody").Replace("#DATE#", dr(pDBField)) & vbCrLf
        tmpEmailBody += "******************************************************" & vbCrLf
        tmpEmailBody = tmpEmailBody.Replace("#DESCRIPTION#", dr("tmpDescField"))

        If pItemName = "Drug/Alcohol Test Due" Then
          tmpTestName = GetDrugTestTypeName(dr("TestTypeID"), dr("TestReasonID"))
          tmpEmailSubject = tmpEmailSubject.Replace("#TESTNAME#", tmpTestName)
          tmpEmailBody = tmpEmailBody.Replace("#TESTNAME#", tmpTestName)
        ElseIf pItemName = "Other Date" Then
        End If

        cmd3.Parameters("@ContractID").Value = dr("ContractID")

        If dr("EmailContractSpecialist") Then
          tmpEmailTo = GetContractSpecialistEmail(dr("ContractID"))

          If tmpEmailTo <> "" Then
            cmd3.Parameters("@EmailTo").Value = tmpEmailTo
            cmd3.Parameters("@EmailSubject").Value = dr("CustomerName") & " - " & tmpEmailSubject
            cmd3.Parameters("@EmailBody").Value = tmpEmailBody
            cmd3.ExecuteNonQuery()
          End If

        End If

        If dr("EmailClient") Then
          If pItemCategory <> "Issue" Then
            tmpEmailTo = GetClientEmailAddress(dr("ContractID"), pItemCategory, pItemName)
          Else
            tmpEmailTo = GetClientEmailAddress(dr("ContractID"), GetClientEmailAddressForIssue(dr("ContractID"), dr("ID")), IIf(dr("AUTO_Item") <> "", dr("AUTO_Item"), ""))
          End If

          If tmpEmailTo <> "" Then
            cmd3.Parameters("@EmailTo").Value = tmpEmailTo
            cmd3.Parameters("@EmailSubject").Value = dr("CustomerName") & " - " & tmpEmailSubject
            cmd3.Parameters("@EmailBody").Value = tmpEmailBody
            cmd3.ExecuteNonQuery()
          End If

        End If

        If dr("EmailDriver") And dr("EnableDirectDriverNotificationEmails") Then

          tmpEmailTo = ""
          If pItemCategory = "Driver" Then
            tmpEmailTo = GetDriverEmailAddress("Driver", dr("ID"))
          ElseIf pItemCategory = "Vehicle" Then
            tmpEmailTo = GetDriverEmailAddress("Vehicle", dr("ID"))
          End If

          If tmpEmailTo <> "" Then
            cmd3.Parameters("@EmailTo").Value = tmpEmailTo
            cmd3.Parameters("@EmailSubject").Value = dr("CustomerName") & " - " & tmpEmailSubject
            cmd3.Parameters("@EmailBody").Value = tmpEmailBody
            cmd3.ExecuteNonQuery()
          End If

        End If


        cmd4.Parameters("@ItemID").Value = dr("ID")
        ' ItemKey stores the expiry date, so the next run's PrevEmails join skips this record
        ' until the date changes.
        cmd4.Parameters("@ItemKey").Value = dr(pDBField)
        cmd4.Parameters("@ContractSpecialist").Value = dr("EmailContractSpecialist")
        cmd4.Parameters("@Client").Value = dr("EmailClient")
        cmd4.Parameters("@Driver").Value = IIf(dr("EmailDriver") And dr("EnableDirectDriverNotificationEmails"), True, False)
        cmd4.Parameters("@ContractID").Value = dr("ContractID")
        cmd4.ExecuteNonQuery()

        Count_Emails = Count_Emails + 1
      End While
      dr.Close()

      'NOW CREATE THE AUTO ISSUES
      SqlText = "SELECT " & pDBTable & ".*," & pDescField & " AS tmpDescField,Customer.Name AS CustomerName,
                    ISNULL(AutomationServer_Alert2.EmailContractSpecialist,Def.EmailContractSpecialist) AS EmailContractSpecialist,
                    ISNULL(AutomationServer_Alert2.EmailClient,Def.EmailClient) AS EmailClient,
                    ISNULL(AutomationServer_Alert2.EmailDriver,Def.EmailDriver) AS EmailDriver,
                    ISNULL(AutomationServer_Alert2.IssuePriority,Def.IssuePriority) AS IssuePriority,
                    ISNULL(AutomationServer_Alert2.EmailSubject,Def.EmailSubject) AS EmailSubject,
                    ISNULL(AutomationServer_Alert2.EmailBody,Def.EmailBody) AS EmailBody
                    FROM " & pDBTable & " LEFT JOIN ServiceContract ON " & pDBTable & ".ContractID = ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID 
                    LEFT JOIN (SELECT ID AS IssueID,AUTO_Date,ItemID FROM Issues WHERE EnteredBy = 'AUTO SERVER' AND AUTO_Item = @ItemName AND Status IN ('Non-Resolvable','Open')) tmpIssue ON " & pDBTable & ".ID=tmpIssue.ItemID AND CONVERT(VARCHAR," & pDBTable & "." & pDBField & ",101)=CONVERT(VARCHAR,tmpIssue.AUTO_Date,101)
                    LEFT JOIN AutomationServer_Alert2 ON " & pDBTable & ".ContractID=AutomationServer_Alert2.ContractID AND AutomationServer_Alert2.Category=@Category AND AutomationServer_Alert2.Item=@ItemName
                    LEFT JOIN Driver On " & pDBTable & ".DriverID = Driver.ID
                    LEFT JOIN TrainingTopic On " & pDBTable & ".TopicID=TrainingTopic.ID
                    ,(SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category=@Category AND Item=@ItemName) Def
                    WHERE ServiceContract.Status='Active' AND ISNULL(tmpIssue.IssueID,0)=0 AND " & pDBTable & "." & pDBField & " <= DATEADD(DAY,ISNULL(AutomationServer_Alert2.CreateIssueDaysInAdvance,Def.CreateIssueDaysInAdvance),GETDATE()) AND ISNULL(AutomationServer_Alert2.CreateIssue,Def.CreateIssue)=1
                    " & PWhereClause & " Order BY " & pDBTable & ".ContractID"
      ' Issue pass for training records, matching existing issues by item and AUTO_Date as in
      ' ProcessByDate.
      cmd.CommandText = SqlText

      SqlText = "INSERT INTO Issues (ContractID,Category,ItemID,ItemDesc,IssueDate,DueDate,Description,Status,Priority,EnteredBy,EnteredDate,EditedBy,EditedDate,AUTO_Item,Auto_Date)
                            VALUES (@ContractID,@Category,@ItemID,@ItemDescription,CONVERT(DATE, GETDATE()),@IssueDueDate,@IssueDescription,@Status,@Priority,'AUTO SERVER',GETDATE(),'AUTO SERVER NEW',GETDATE(),@ItemName,@IssueDueDate)"

      cmd5.CommandText = SqlText
      cmd5.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
      cmd5.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = pItemCategory
      cmd5.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@ItemDescription", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@IssueDate", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@IssueDueDate", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@IssueDescription", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@Status", SqlDbType.VarChar)).Value = "Open"
      cmd5.Parameters.Add(New SqlParameter("@Priority", SqlDbType.VarChar)).Value = ""
      cmd5.Parameters.Add(New SqlParameter("@ItemName", SqlDbType.VarChar)).Value = pItemName


      dr = cmd.ExecuteReader
      While dr.Read
        cmd5.Parameters("@ContractID").Value = dr("ContractID")
        cmd5.Parameters("@ItemID").Value = dr("ID")
        cmd5.Parameters("@ItemDescription").Value = dr("tmpDescField")
        cmd5.Parameters("@IssueDueDate").Value = Format(dr(pDBField), "MM/dd/yyyy")
        ' Unlike ProcessByDate, this leaves any #TESTNAME# text as written in the issue
        ' description.
        cmd5.Parameters("@IssueDescription").Value = "(AUTO ISSUE) " & dr("EmailBody").Replace("#DATE#", Format(dr(pDBField), "MM/dd/yyyy")).replace("#DESCRIPTION#", dr("tmpDescField"))
        cmd5.Parameters("@Priority").Value = dr("IssuePriority")
        cmd5.ExecuteNonQuery()

        Count_Issues += 1
      End While
      dr.Close()

      Cursor.Current = Cursors.Default
    Catch ex As Exception
      Throw New Exception("ProcessByDateTraining: " & ex.ToString)
    Finally
      cn.Close()
      cn2.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Returns the test type name and reason name joined by a colon, as TypeName:ReasonName. A
  ''' missing type row gives :ReasonName, and a missing reason row leaves nothing after the colon.
  ''' </summary>
  Public Function GetDrugTestTypeName(ByVal TestTypeID As String, ByVal TestReasonID As String) As String
    Dim cmd As New SqlCommand
    Dim SQLText As String
    Dim funcReturn As String
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)

    funcReturn = ""
    Try
      cn.Open()
      cmd.Connection = cn

      SQLText = "SELECT ISNULL(Name,'') AS Name FROM DrugAlcoholTestType WHERE ID = @TestTypeID"
      cmd.CommandText = SQLText
      ' The String ID is converted to BigInt when the command executes.
      cmd.Parameters.Add(New SqlParameter("@TestTypeID", SqlDbType.BigInt)).Value = TestTypeID


      funcReturn = cmd.ExecuteScalar

      SQLText = "SELECT ISNULL(Name,'') AS Name FROM DrugAlcoholTestReason WHERE ID = @TestReasonID"
      cmd.CommandText = SQLText
      ' The command is reused, so it now carries both parameters; the second query references only
      ' @TestReasonID.
      cmd.Parameters.Add(New SqlParameter("@TestReasonID", SqlDbType.BigInt)).Value = TestReasonID


      funcReturn += ":" & cmd.ExecuteScalar

    Catch ex As Exception
      Throw New Exception("GetDrugTestName: " & ex.ToString)
    Finally
      cn.Close()
      ' Assigning the function name here and returning funcReturn below yield the same value. On
      ' an exception the Throw takes effect and nothing is returned.
      GetDrugTestTypeName = funcReturn
    End Try

    Return funcReturn
  End Function

  ''' <summary>
  ''' Collects the email of every specialist assigned to the contract, ordered by Email, each
  ''' followed by a semicolon. It returns an empty string when none has an address, which makes
  ''' ProcessByDate skip that recipient.
  ''' </summary>
  Public Function GetContractSpecialistEmail(ByVal ContractID As String) As String
    Dim cmd As New SqlCommand
    Dim SQLText As String
    Dim funcReturn As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)

    funcReturn = ""
    Try
      cn.Open()
      cmd.Connection = cn
      SQLText = "SELECT Email FROM ServiceContractSpecialist LEFT JOIN Employee ON ServiceContractSpecialist.EmployeeID = Employee.ID WHERE ServiceContractSpecialist.ServiceContractID = @ContractID ORDER BY Email"

      cmd.CommandText = SQLText
      cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID

      dr = cmd.ExecuteReader
      While dr.Read
        ' The LEFT JOIN can yield a NULL Email when the employee row is missing, so NULL and blank
        ' values are skipped. AndAlso keeps the comparison from running on DBNull.
        If Not IsDBNull(dr("Email")) AndAlso dr("Email") <> "" Then
          funcReturn = funcReturn & dr("Email") & ";"
        End If
      End While
      dr.Close()
    Catch ex As Exception
      Throw New Exception("GetContractSpecialistEmail: " & ex.ToString)
    Finally
      cn.Close()
    End Try
    Return funcReturn
  End Function

  ''' <summary>
  ''' Builds a semicolon-terminated list of client staff emails for the contract, narrowed by the
  ''' opt-in column that fits the category and item.
  ''' </summary>
  Public Function GetClientEmailAddress(ByVal ContractID As String, ByVal Category As String, ByVal ItemName As String) As String
    Dim cmd As New SqlCommand
    Dim SQLText As String
    Dim funcReturn As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)

    funcReturn = ""
    Try
      cn.Open()
      cmd.Connection = cn

      SQLText = "SELECT Email FROM ClientStaff WHERE ContractID=@ContractID AND ISNULL(Email,'')<>''"
      ' Branches are tested in order and the first match wins, so the MVR, DACH and NRCME driver
      ' items must stay ahead of the general Driver branch. For example, Driver with MVR Expire
      ' uses ENIssueMVR, and Driver with DL Expire uses ENIssueDriver. Categories with no branch
      ' add no opt-in filter and reach every staff member with an email.
      If Category = "Vehicle" Then
        SQLText &= " AND ISNULL(ENIssueVehicle,0)=1"
      ElseIf Category = "Driver" And (ItemName = "MC MVR Expire" Or ItemName = "MVR Expire" Or ItemName = "Document:Annual MVR" Or ItemName = "Document:MVR") Then
        SQLText &= " AND ISNULL(ENIssueMVR,0)=1"
      ElseIf Category = "Driver" And ItemName = "Annual DACH Expire" Then
        SQLText &= " AND ISNULL(ENIssueDACH,0)=1"
      ElseIf Category = "Driver" And ItemName = "Document:NRCME" Then
        SQLText &= " AND ISNULL(ENIssueNRCME,0)=1"
      ElseIf Category = "Driver" Then
        SQLText &= " AND ISNULL(ENIssueDriver,0)=1"
      ElseIf Category = "Accident" Then
        SQLText &= " AND ISNULL(ENIssueAccident,0)=1"
      ElseIf Category = "Roadside Inspection" Then
        SQLText &= " AND ISNULL(ENIssueRoadsideInsp,0)=1"
      ElseIf Category = "Drug & Alcohol Test" Then
        ' Three spellings of the drug and alcohol category share the ENIssueDA opt-in.
        SQLText &= " AND ISNULL(ENIssueDA,0)=1"
      ElseIf Category = "Drug And Alcohol Test" Then
        SQLText &= " AND ISNULL(ENIssueDA,0)=1"
      ElseIf Category = "Drug/Alcohol Test Due" Then
        SQLText &= " AND ISNULL(ENIssueDA,0)=1"
      ElseIf Category = "Registration Document" Then
        SQLText &= " AND ISNULL(ENIssueRegDoc,0)=1"
      ElseIf Category = "Safety Score" Then
        SQLText &= " AND ISNULL(ENIssueSS,0)=1"
      ElseIf Category = "Contract" Then
        ' Category Contract uses the ENIssueHazmat column.
        SQLText &= " AND ISNULL(ENIssueHazmat,0)=1"
      ElseIf Category = "Training" Then
        SQLText &= " AND ISNULL(ENIssueTraining,0)=1"
      End If

      SQLText &= " ORDER BY Name"

      cmd.CommandText = SQLText
      cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
      dr = cmd.ExecuteReader
      While dr.Read
        ' The query already excludes empty emails, so each entry is a non-empty value followed by
        ' a semicolon.
        funcReturn &= dr("Email") & ";"
      End While
      dr.Close()
    Catch ex As Exception
      Throw New Exception("GetClientEmailAddress: " & ex.ToString)
    Finally
      cn.Close()
    End Try
    Return funcReturn
  End Function

  ''' <summary>
  ''' Looks up the Issues row whose ID is the second argument and returns that row's Category. If no
  ''' row matches, the argument itself is returned unchanged.
  ''' </summary>
  Public Function GetClientEmailAddressForIssue(ByVal ContractID As String, ByVal Category As String) As String
    Dim cmd As New SqlCommand
    Dim SQLText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)

    GetClientEmailAddressForIssue = ""
    Try
      cn.Open()
      cmd.Connection = cn

      SQLText = "SELECT * FROM Issues WHERE ID = @IssueID"
      cmd.CommandText = SQLText
      ' The Category argument is bound as the BigInt issue ID, so it must hold a numeric ID.
      cmd.Parameters.Add(New SqlParameter("@IssueID", SqlDbType.BigInt)).Value = Category
      dr = cmd.ExecuteReader
      If dr.Read Then
        Category = dr("Category")
      End If
      dr.Close()

    Catch ex As Exception
      Throw New Exception("GetClientEmailAddressForIssue: " & ex.ToString)
    Finally
      cn.Close()
      GetClientEmailAddressForIssue = Category
    End Try
    Return Category
  End Function

  ''' <summary>
  ''' Returns the driver's email for ItemType Driver, or for Vehicle the email of the vehicle's
  ''' dedicated driver, and an empty string when no address is found. ProcessByDate and
  ''' ProcessByDate_Training call it only with Driver or Vehicle.
  ''' </summary>
  Public Function GetDriverEmailAddress(ByVal ItemType As String, ByVal ID As String) As String
    Dim cmd As New SqlCommand
    Dim SQLText As String
    Dim dr As SqlDataReader
    Dim cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
    Dim funcReturn As String = ""
    Try
      cn.Open()
      cmd.Connection = cn
      If ItemType = "Driver" Then
        SQLText = "Select ISNULL(Email,'') AS Email FROM Driver WHERE ID = @ID"
      ElseIf ItemType = "Vehicle" Then
        ' A vehicle with no dedicated driver still returns a row, and ISNULL turns the missing
        ' email into an empty string.
        SQLText = "SELECT ISNULL(Email,'') AS Email FROM Vehicle LEFT JOIN Driver ON Vehicle.DedicatedDriverID=Driver.ID WHERE Vehicle.ID = @ID"
      End If
      cmd.CommandText = SQLText
      cmd.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = ID
      dr = cmd.ExecuteReader
      ' If the ID matches no row, Read returns False and the initial empty string is returned.
      If dr.Read Then
        funcReturn = dr("Email")
      End If
      dr.Close()

    Catch ex As Exception
      Throw New Exception("GetDriverEmail: " & ex.ToString)
    Finally
      cn.Close()
      GetDriverEmailAddress = funcReturn
    End Try
    Return funcReturn
  End Function

End Class
