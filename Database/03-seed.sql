-- Seed rows the suite expects (T-SQL): the company, its mail accounts, lookups, permission names, auto-issue defaults,
-- and for tries one client (customer + active contract + client portal account), one driver (+ portal account) and
-- one desktop administrator. Their sign-ins are in Database/README.md; the password hashes are in 04-accounts.sql.

INSERT INTO dbo.Company ([address1], [AutomationServerEmailFooter], [AutomationServerEmailFrom], [AutomationServerEmailServer], [AutomationServerEmailServerPort], [AutomationServerEmailUser], [city], [dpqCompleteEmailBody], [dpqCompleteEmailFromId], [dpqCompleteEmailisHTML], [DPQCompleteEmailSubject], [dpqCompleteSendEmail], [DriverAppInstructions], [DriverPortalBaseUrl], [drugTestChangedEmailBody], [drugTestChangedEmailBodyNONDOT], [drugTestChangedEmailFromId], [drugTestChangedEmailFromIDNONDOT], [drugTestChangedEmailisHTML], [drugTestChangedEmailisHTMLNONDOT], [drugTestChangedEmailSubject], [drugTestChangedEmailSubjectNONDOT], [drugTestChangedSendEmail], [drugTestChangedSendEmailNONDOT], [Email], [emailClientPortalInviteBody], [emailClientPortalInviteFromID], [emailClientPortalInviteisHTML], [emailClientPortalInviteSubject], [emailContractServicesChangedBMSDecreaseBody], [emailContractServicesChangedBMSDecreaseFromID], [emailContractServicesChangedBMSDecreaseisHTML], [emailContractServicesChangedBMSDecreaseSubject], [emailContractServicesChangedBMSIncreaseBody], [emailContractServicesChangedBMSIncreaseFromID], [emailContractServicesChangedBMSIncreaseisHTML], [emailContractServicesChangedBMSIncreaseSubject], [emailContractServicesChangedBody], [emailContractServicesChangedFromId], [emailContractServicesChangedisHTML], [emailContractServicesChangedSubject], [emailDACHEConsentRequestedBody], [emailDACHEConsentRequestedFromID], [emailDACHEConsentRequestedisHTML], [emailDACHEConsentRequestedSubject], [emailDACHProhibitedBody], [emailDACHProhibitedFromId], [emailDACHProhibitedisHTML], [emailDACHProhibitedSubject], [emailDPQStatusBody], [emailDPQStatusFromID], [emailDPQStatusisHTML], [emailDPQStatusSubject], [emailDriverAppLinkBody], [emailDriverAppLinkFromId], [emailDriverAppLinkisHTML], [emailDriverAppLinkSubject], [emailDriverTrainingAssignedBody], [emailDriverTrainingAssignedFromID], [emailDriverTrainingAssignedisHTML], [emailDriverTrainingAssignedSubject], [emailDriverTrainingCompletedBody], [emailDriverTrainingCompletedFromID], [emailDriverTrainingCompletedisHTML], [emailDriverTrainingCompletedSubject], [emailDrugSelectionDetailsBody], [emailDrugSelectionDetailsFromId], [emailDrugSelectionDetailsisHTML], [emailDrugSelectionDetailsSubject], [emailDrugSelectionSummaryBody], [emailDrugSelectionSummaryFromId], [emailDrugSelectionSummaryisHTML], [emailDrugSelectionSummarySubject], [emailDrugTestScheduledBody], [emailDrugTestScheduledFromId], [emailDrugTestScheduledisHTML], [emailDrugTestScheduledSubject], [emailFMCSAAccidentPostedBody], [emailFMCSAAccidentPostedFromId], [emailFMCSAAccidentPostedisHTML], [emailFMCSAAccidentPostedSubject], [emailFMCSARoadsideInspPostedBody], [emailFMCSARoadsideInspPostedFromId], [emailFMCSARoadsideInspPostedisHTML], [emailFMCSARoadsideInspPostedSubject], [emailFMCSASSPostedBody], [emailFMCSASSPostedFromId], [emailFMCSASSPostedisHTML], [emailFMCSASSPostedSubject], [emailHTMLEditorTestBody], [emailHTMLEditorTestFromID], [emailHTMLEditorTestisHTML], [emailHTMLEditorTestSubject], [emailNewDriverBody], [emailNewDriverFromId], [emailNewDriverisHTML], [emailNewDriverSubject], [emailReassignDriverBody], [emailReassignDriverFromId], [emailReassignDriverisHTML], [emailReassignDriverSubject], [EmailReassignedDriverBody], [EmailReassignedDriverFromId], [emailReassignedDriverisHTML], [EmailReassignedDriverSubject], [emailSPHRequestBody], [emailSPHRequestFromId], [emailSPHRequestisHTML], [emailSPHRequestSubject], [emailSPHResponseReviewBody], [emailSPHResponseReviewFromId], [emailSPHResponseReviewisHTML], [emailSPHResponseReviewSubject], [emailVehicleMaintenanceBody], [emailVehicleMaintenanceFromId], [emailVehicleMaintenanceisHTML], [emailVehicleMaintenanceSubject], [emailWebAppSubmittedBody], [emailWebAppSubmittedFromId], [emailWebAppSubmittedisHTML], [emailWebAppSubmittedSubject], [fax], [isOBDAVIO], [name], [phone], [serverTimeDifference], [state], [SupervisionAccountNumber], [SuperVisionHost], [SuperVisionPassword], [SuperVisionSyncCleanDays], [SuperVisionSyncCleanDelay], [SuperVisionSyncFromDelay], [SuperVisionSyncMvrFromDelay], [SuperVisionSyncMvrToDelay], [SuperVisionSyncToDelay], [SuperVisionUsername], [WebAppBaseUrl], [WebClientMessage], [website], [zip], [automationServerPoll], [automationServerEmailPassword], [automationServerEmailUseSSLTLS]) VALUES ('100 Main Street', 'OBDAVIO Compliance Services', 'noreply@obdavio.test', '127.0.0.1', '2525', 'noreply@obdavio.test', 'Baton Rouge', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DPQCompleteEmail notice', 1, 'Fill in every section of the application, sign it and submit it.', 'http://127.0.0.1:8082/', 'This is an automatic notice from OBDAVIO Compliance Services.', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 1, 0, 0, 'drugTestChangedEmail notice', 'drugTestChangedEmail notice', 1, 1, 'office@obdavio.test', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'ClientPortalInvite notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'ContractServicesChangedBMSDecrease notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'ContractServicesChangedBMSIncrease notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'ContractServicesChanged notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DACHEConsentRequested notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DACHProhibited notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DPQStatus notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DriverAppLink notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DriverTrainingAssigned notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DriverTrainingCompleted notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DrugSelectionDetails notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DrugSelectionSummary notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'DrugTestScheduled notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'FMCSAAccidentPosted notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'FMCSARoadsideInspPosted notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'FMCSASSPosted notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'HTMLEditorTest notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'NewDriver notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'ReassignDriver notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'ReassignedDriver notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'SPHRequest notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'SPHResponseReview notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'VehicleMaintenance notice', 'This is an automatic notice from OBDAVIO Compliance Services.', 1, 0, 'WebAppSubmitted notice', '225-555-0101', 1, 'OBDAVIO Compliance Services', '225-555-0100', '0', 'LA', '1000', '127.0.0.1', 'supervision', 30, '1440', '60', '60', 60, '60', 'supervision', 'http://127.0.0.1:8081/', '', 'http://127.0.0.1:8081/', '70801', 60, '', 0);
GO
SET IDENTITY_INSERT dbo.CompanyEmails ON;
INSERT INTO dbo.CompanyEmails ([id], [Address], [User], [Password]) VALUES (1, 'noreply@obdavio.test', 'noreply@obdavio.test', '');
INSERT INTO dbo.CompanyEmails ([id], [Address], [User], [Password]) VALUES (2, 'compliance@obdavio.test', 'compliance@obdavio.test', '');
SET IDENTITY_INSERT dbo.CompanyEmails OFF;
GO
SET IDENTITY_INSERT dbo.SafetyScoreSetup ON;
INSERT INTO dbo.SafetyScoreSetup ([ID], [Score1], [Score1Hazmat], [Score1Passenger], [Score1Name], [Score2], [Score2Hazmat], [Score2Passenger], [Score2Name], [Score3], [Score3Hazmat], [Score3Passenger], [Score3Name], [Score4], [Score4Hazmat], [Score4Passenger], [Score4Name], [Score5], [Score5Hazmat], [Score5Passenger], [Score5Name], [Score6], [Score6Hazmat], [Score6Passenger], [Score6Name], [Score7], [Score7Hazmat], [Score7Passenger], [Score7Name], [Score8], [Score8Hazmat], [Score8Passenger], [Score8Name], [Score9], [Score9Hazmat], [Score9Passenger], [Score9Name], [Score10], [Score10Hazmat], [Score10Passenger], [Score10Name], [Score11], [Score11Hazmat], [Score11Passenger], [Score11Name], [Score12], [Score12Hazmat], [Score12Passenger], [Score12Name]) VALUES (1, 65, 60, 50, 'Unsafe Driving', 65, 60, 50, 'Crash Indicator', 65, 60, 50, 'HOS Compliance', 65, 60, 50, 'Vehicle Maintenance', 65, 60, 50, 'Controlled Substances', 65, 60, 50, 'Hazmat Compliance', 65, 60, 50, 'Driver Fitness', 65, 60, 50, 'Score 8', 65, 60, 50, 'Score 9', 65, 60, 50, 'Score 10', 65, 60, 50, 'Score 11', 65, 60, 50, 'Score 12');
SET IDENTITY_INSERT dbo.SafetyScoreSetup OFF;
GO
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'DL Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'DL Expire', 'The following item needs attention: DL Expire', 'DL Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Annual DACH Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Annual DACH Expire', 'The following item needs attention: Annual DACH Expire', 'Annual DACH Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Passport Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Passport Expire', 'The following item needs attention: Passport Expire', 'Passport Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'MC Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'MC Expire', 'The following item needs attention: MC Expire', 'MC Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'MC MVR Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'MC MVR Expire', 'The following item needs attention: MC MVR Expire', 'MC MVR Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'MVR Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'MVR Expire', 'The following item needs attention: MVR Expire', 'MVR Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Annual Review of Driving Record Expires', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Annual Review of Driving Record Expires', 'The following item needs attention: Annual Review of Driving Record Expires', 'Annual Review of Driving Record Expires', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'TWIC Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'TWIC Expire', 'The following item needs attention: TWIC Expire', 'TWIC Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Other Date Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Other Date Expire', 'The following item needs attention: Other Date Expire', 'Other Date Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'HME Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'HME Expire', 'The following item needs attention: HME Expire', 'HME Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'HAZMAT Training Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'HAZMAT Training Expire', 'The following item needs attention: HAZMAT Training Expire', 'HAZMAT Training Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Pre-Employment Drug Test', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Pre-Employment Drug Test', 'The following item needs attention: Pre-Employment Drug Test', 'Pre-Employment Drug Test', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'CDL Suspended', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'CDL Suspended', 'The following item needs attention: CDL Suspended', 'CDL Suspended', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'No N Endorsement', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'No N Endorsement', 'The following item needs attention: No N Endorsement', 'No N Endorsement', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Application', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Application', 'The following item needs attention: Document:Application', 'Document:Application', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Entry Level Training', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Entry Level Training', 'The following item needs attention: Document:Entry Level Training', 'Document:Entry Level Training', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Prev Employer Requests', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Prev Employer Requests', 'The following item needs attention: Document:Prev Employer Requests', 'Document:Prev Employer Requests', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Pre Employ Drug Test Results', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Pre Employ Drug Test Results', 'The following item needs attention: Document:Pre Employ Drug Test Results', 'Document:Pre Employ Drug Test Results', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:CCF', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:CCF', 'The following item needs attention: Document:CCF', 'Document:CCF', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Compliance w CDL Requirements', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Compliance w CDL Requirements', 'The following item needs attention: Document:Compliance w CDL Requirements', 'Document:Compliance w CDL Requirements', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:D/A Policy Receipt', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:D/A Policy Receipt', 'The following item needs attention: Document:D/A Policy Receipt', 'Document:D/A Policy Receipt', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:D/A Prev Disclosure', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:D/A Prev Disclosure', 'The following item needs attention: Document:D/A Prev Disclosure', 'Document:D/A Prev Disclosure', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Statement On Duty Hours', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Statement On Duty Hours', 'The following item needs attention: Document:Statement On Duty Hours', 'Document:Statement On Duty Hours', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:COV', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:COV', 'The following item needs attention: Document:COV', 'Document:COV', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:MVR', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:MVR', 'The following item needs attention: Document:MVR', 'Document:MVR', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Copy of DL', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Copy of DL', 'The following item needs attention: Document:Copy of DL', 'Document:Copy of DL', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Copy of Road Test', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Copy of Road Test', 'The following item needs attention: Document:Copy of Road Test', 'Document:Copy of Road Test', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Med Card', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Med Card', 'The following item needs attention: Document:Med Card', 'Document:Med Card', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Annual MVR', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Annual MVR', 'The following item needs attention: Document:Annual MVR', 'Document:Annual MVR', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:NRCME', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:NRCME', 'The following item needs attention: Document:NRCME', 'Document:NRCME', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:MVR Release Form', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:MVR Release Form', 'The following item needs attention: Document:MVR Release Form', 'Document:MVR Release Form', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Cell Phone Policy', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Cell Phone Policy', 'The following item needs attention: Document:Cell Phone Policy', 'Document:Cell Phone Policy', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:HOS Policy', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:HOS Policy', 'The following item needs attention: Document:HOS Policy', 'Document:HOS Policy', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:Pre Emp DACH Query', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Pre Emp DACH Query', 'The following item needs attention: Document:Pre Emp DACH Query', 'Document:Pre Emp DACH Query', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Driver', 'Document:DACH Release Form', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:DACH Release Form', 'The following item needs attention: Document:DACH Release Form', 'Document:DACH Release Form', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'PAI Due', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'PAI Due', 'The following item needs attention: PAI Due', 'PAI Due', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Tag Expiration', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Tag Expiration', 'The following item needs attention: Tag Expiration', 'Tag Expiration', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'V - External Visual', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'V - External Visual', 'The following item needs attention: V - External Visual', 'V - External Visual', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'K - Leakage', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'K - Leakage', 'The following item needs attention: K - Leakage', 'K - Leakage', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'I - Internal Visual', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'I - Internal Visual', 'The following item needs attention: I - Internal Visual', 'I - Internal Visual', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'P - Pressure', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'P - Pressure', 'The following item needs attention: P - Pressure', 'P - Pressure', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Emergency Exit Equipment', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Emergency Exit Equipment', 'The following item needs attention: Emergency Exit Equipment', 'Emergency Exit Equipment', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Other Date Expire - Vehicle', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Other Date Expire - Vehicle', 'The following item needs attention: Other Date Expire - Vehicle', 'Other Date Expire - Vehicle', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'California Clean Truck Check (CTC)', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'California Clean Truck Check (CTC)', 'The following item needs attention: California Clean Truck Check (CTC)', 'California Clean Truck Check (CTC)', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Document:Preventitive Maint Schedule', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Preventitive Maint Schedule', 'The following item needs attention: Document:Preventitive Maint Schedule', 'Document:Preventitive Maint Schedule', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Document:Veh Registration', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Veh Registration', 'The following item needs attention: Document:Veh Registration', 'Document:Veh Registration', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Document:PAI', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:PAI', 'The following item needs attention: Document:PAI', 'Document:PAI', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Document:Registration/Cab Card', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Registration/Cab Card', 'The following item needs attention: Document:Registration/Cab Card', 'Document:Registration/Cab Card', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Vehicle', 'Document:Lease Agreement', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Document:Lease Agreement', 'The following item needs attention: Document:Lease Agreement', 'Document:Lease Agreement', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Drug & Alcohol Test', 'Drug/Alcohol Test Due', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Drug/Alcohol Test Due', 'The following item needs attention: Drug/Alcohol Test Due', 'Drug/Alcohol Test Due', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Drug & Alcohol Test', 'Drug & Alcohol Test: No CCF', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Drug & Alcohol Test: No CCF', 'The following item needs attention: Drug & Alcohol Test: No CCF', 'Drug & Alcohol Test: No CCF', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Drug & Alcohol Test', 'Drug & Alcohol Test: No Test Results', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Drug & Alcohol Test: No Test Results', 'The following item needs attention: Drug & Alcohol Test: No Test Results', 'Drug & Alcohol Test: No Test Results', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Registration Document', 'Expiration Date', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Expiration Date', 'The following item needs attention: Expiration Date', 'Expiration Date', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Issue', 'Due Date Approach', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Due Date Approach', 'The following item needs attention: Due Date Approach', 'Due Date Approach', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Training', 'Training Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'Training Expire', 'The following item needs attention: Training Expire', 'Training Expire', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Accident', 'No Accident Report on File', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'No Accident Report on File', 'The following item needs attention: No Accident Report on File', 'No Accident Report on File', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Roadside Inspection', 'No Copy of Roadside Inspection', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'No Copy of Roadside Inspection', 'The following item needs attention: No Copy of Roadside Inspection', 'No Copy of Roadside Inspection', GETDATE(), 'SETUP');
INSERT INTO dbo.AutomationServer_Alert2 ([ContractID], [Category], [Item], [CreateIssue], [CreateIssueDaysInAdvance], [DaysInAdvance], [AutoCloseIssue], [EmailClient], [EmailDriver], [EmailContractSpecialist], [IssuePriority], [EmailSubject], [EmailBody], [AUTO_Item], [LastEditedDate], [LastEditedBy]) VALUES (0, 'Roadside Inspection', 'No Evidence of Corrective Action', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'No Evidence of Corrective Action', 'The following item needs attention: No Evidence of Corrective Action', 'No Evidence of Corrective Action', GETDATE(), 'SETUP');
GO
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Application', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Entry Level Training', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Prev Employer Requests', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Pre Employ Drug Test Results', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:CCF', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Compliance w CDL Requirements', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:D/A Policy Receipt', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:D/A Prev Disclosure', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Statement On Duty Hours', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:COV', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:MVR', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Copy of DL', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Copy of Road Test', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Med Card', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Annual MVR', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:NRCME', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:MVR Release Form', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Cell Phone Policy', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:HOS Policy', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:Pre Emp DACH Query', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Driver', 'Document:DACH Release Form', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Vehicle', 'Document:Preventitive Maint Schedule', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Vehicle', 'Document:Veh Registration', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Vehicle', 'Document:PAI', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Vehicle', 'Document:Registration/Cab Card', 30);
INSERT INTO dbo.AutomationServer_DocIssues ([Category], [Item], [DueDays]) VALUES ('Vehicle', 'Document:Lease Agreement', 30);
GO
SET IDENTITY_INSERT dbo.Permission ON;
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (1, 'Administrative Item Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (2, 'Assign Employment Agencies to Contracts');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (3, 'Client Contact Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (4, 'Client Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (5, 'Client Staff - Add/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (6, 'Client Staff - Delete');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (7, 'Client View');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (8, 'Client Web Account Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (9, 'Company Info');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (10, 'Contract Client Info Tab Lockdown');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (11, 'Delete Client');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (12, 'Delete Client Web Account');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (13, 'Delete Drug Randomizer Data');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (14, 'Delete Invoice');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (15, 'Delete Maintenance Schedule');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (16, 'Delete Prospect Contact');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (17, 'Disable Xaml Controls');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (18, 'Document Manager');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (19, 'Driver Employment History Add/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (20, 'Driver Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (21, 'Drug & Alcohol Test Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (22, 'Drug Randomizer Navigator');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (23, 'Drug Randomizer Selection Report');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (24, 'Drug Randomizer Selection Report Email');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (25, 'Edit Contract Drug Pools');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (26, 'Edit Unmatched MVR');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (27, 'Issue Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (28, 'Log Book Tracker - Mass Delete Terminated');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (29, 'Log Book Tracker - Mass Update');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (30, 'Maintenance Schedule Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (31, 'Move Driver to Contract');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (32, 'Prospect Contact Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (33, 'Registration Document Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (34, 'Report - Client Management Report with Financial Info');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (35, 'Report - Invoice');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (36, 'Safety Score Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (37, 'Service Contract Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (38, 'Service Contract View');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (39, 'ServiceContracts-MVRDACHNavigator');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (40, 'Training Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (41, 'Training Mass Entry');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (42, 'Vehicle Entry/Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (43, 'View MVR');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (44, 'Web Application Change Contract');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (45, 'Web Application Delete');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (46, 'Web Application Edit');
INSERT INTO dbo.Permission ([ID], [Name]) VALUES (47, 'Web Application View');
SET IDENTITY_INSERT dbo.Permission OFF;
GO
SET IDENTITY_INSERT dbo.web_ClientPerms ON;
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (1, 'Auto Notification Settings');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (2, 'Document Export');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (3, 'Edit Safety Scores');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (4, 'Edit Subcontract');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (5, 'Request Drug Test');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (6, 'Upload Documents - OBDAVIO Staff Review');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (7, 'Upload Documents - Other');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (8, 'View Accidents Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (9, 'View Applications Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (10, 'View Carrier Registration & Permits Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (11, 'View Company Policies & Forms Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (12, 'View Document Edit Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (13, 'View Document Upload Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (14, 'View Drivers Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (15, 'View Qualified Drivers');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (16, 'View Roadside Inspections Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (17, 'View Safety Scores');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (18, 'View Safety Scores Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (19, 'View Tests Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (20, 'View Training Page');
INSERT INTO dbo.web_ClientPerms ([id], [name]) VALUES (21, 'View Vehicles Page');
SET IDENTITY_INSERT dbo.web_ClientPerms OFF;
GO
SET IDENTITY_INSERT dbo.EmployeeType ON;
INSERT INTO dbo.EmployeeType ([ID], [Name]) VALUES (1, 'Admin');
INSERT INTO dbo.EmployeeType ([ID], [Name]) VALUES (2, 'User');
INSERT INTO dbo.EmployeeType ([ID], [Name]) VALUES (3, 'Developer');
SET IDENTITY_INSERT dbo.EmployeeType OFF;
GO
SET IDENTITY_INSERT dbo.DocumentCatagoriesNew ON;
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (1, 'Accident');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (2, 'Service Contract');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (3, 'Driver');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (4, 'Drug & Alcohol Test');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (5, 'Customer');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (6, 'Carrier Registration & Permits');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (7, 'Roadside Inspection');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (8, 'Training');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (9, 'Vehicle');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (10, 'Client Contact');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (11, 'Contract Note');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (12, 'Uncategorized');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (13, 'Other');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (14, 'Company Policies & Forms');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (15, 'Vehicle Service Records');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (16, 'Driver Qualification');
INSERT INTO dbo.DocumentCatagoriesNew ([ID], [Name]) VALUES (17, 'Driver Employment History');
SET IDENTITY_INSERT dbo.DocumentCatagoriesNew OFF;
GO
SET IDENTITY_INSERT dbo.DocumentsSubCategory ON;
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (1, 1, 'Accident Report');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (2, 1, 'Police Report');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (3, 1, 'Photos');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (4, 2, 'Service Agreement');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (5, 2, 'Invoice');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (6, 4, 'CCF');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (7, 4, 'Test Results');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (8, 6, 'Registration');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (9, 6, 'Permit');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (10, 7, 'Inspection Report');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (11, 7, 'Evidence of Repair');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (12, 8, 'Certificate');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (13, 9, 'Registration/Cab Card');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (14, 9, 'Annual Inspection (PAI)');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (15, 9, 'Lease Agreement');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (16, 10, 'Correspondence');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (17, 11, 'Note');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (18, 12, 'Uncategorized');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (19, 14, 'Policy');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (20, 15, 'Service Record');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (21, 3, 'Application');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (22, 3, 'Copy of DL');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (23, 3, 'Med Card');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (24, 3, 'Road Test');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (25, 3, 'Previous Employer Request');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (26, 3, 'DACH Query');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (27, 3, 'Annual MVR');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (28, 16, 'Qualification File');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (29, 17, 'Employment Verification');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (30, 3, 'Annual Review');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (31, 3, 'MVR');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (32, 3, 'MVR Report');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (33, 4, 'SAP Evaluation');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (34, 4, 'SAP Follow Up Plan');
INSERT INTO dbo.DocumentsSubCategory ([ID], [CategoryId], [Name]) VALUES (172, 13, 'Pre-Employment MVR');
SET IDENTITY_INSERT dbo.DocumentsSubCategory OFF;
GO
INSERT INTO dbo.State ([State]) VALUES ('AL');
INSERT INTO dbo.State ([State]) VALUES ('AK');
INSERT INTO dbo.State ([State]) VALUES ('AZ');
INSERT INTO dbo.State ([State]) VALUES ('AR');
INSERT INTO dbo.State ([State]) VALUES ('CA');
INSERT INTO dbo.State ([State]) VALUES ('CO');
INSERT INTO dbo.State ([State]) VALUES ('CT');
INSERT INTO dbo.State ([State]) VALUES ('DE');
INSERT INTO dbo.State ([State]) VALUES ('DC');
INSERT INTO dbo.State ([State]) VALUES ('FL');
INSERT INTO dbo.State ([State]) VALUES ('GA');
INSERT INTO dbo.State ([State]) VALUES ('HI');
INSERT INTO dbo.State ([State]) VALUES ('ID');
INSERT INTO dbo.State ([State]) VALUES ('IL');
INSERT INTO dbo.State ([State]) VALUES ('IN');
INSERT INTO dbo.State ([State]) VALUES ('IA');
INSERT INTO dbo.State ([State]) VALUES ('KS');
INSERT INTO dbo.State ([State]) VALUES ('KY');
INSERT INTO dbo.State ([State]) VALUES ('LA');
INSERT INTO dbo.State ([State]) VALUES ('ME');
INSERT INTO dbo.State ([State]) VALUES ('MD');
INSERT INTO dbo.State ([State]) VALUES ('MA');
INSERT INTO dbo.State ([State]) VALUES ('MI');
INSERT INTO dbo.State ([State]) VALUES ('MN');
INSERT INTO dbo.State ([State]) VALUES ('MS');
INSERT INTO dbo.State ([State]) VALUES ('MO');
INSERT INTO dbo.State ([State]) VALUES ('MT');
INSERT INTO dbo.State ([State]) VALUES ('NE');
INSERT INTO dbo.State ([State]) VALUES ('NV');
INSERT INTO dbo.State ([State]) VALUES ('NH');
INSERT INTO dbo.State ([State]) VALUES ('NJ');
INSERT INTO dbo.State ([State]) VALUES ('NM');
INSERT INTO dbo.State ([State]) VALUES ('NY');
INSERT INTO dbo.State ([State]) VALUES ('NC');
INSERT INTO dbo.State ([State]) VALUES ('ND');
INSERT INTO dbo.State ([State]) VALUES ('OH');
INSERT INTO dbo.State ([State]) VALUES ('OK');
INSERT INTO dbo.State ([State]) VALUES ('OR');
INSERT INTO dbo.State ([State]) VALUES ('PA');
INSERT INTO dbo.State ([State]) VALUES ('RI');
INSERT INTO dbo.State ([State]) VALUES ('SC');
INSERT INTO dbo.State ([State]) VALUES ('SD');
INSERT INTO dbo.State ([State]) VALUES ('TN');
INSERT INTO dbo.State ([State]) VALUES ('TX');
INSERT INTO dbo.State ([State]) VALUES ('UT');
INSERT INTO dbo.State ([State]) VALUES ('VT');
INSERT INTO dbo.State ([State]) VALUES ('VA');
INSERT INTO dbo.State ([State]) VALUES ('WA');
INSERT INTO dbo.State ([State]) VALUES ('WV');
INSERT INTO dbo.State ([State]) VALUES ('WI');
INSERT INTO dbo.State ([State]) VALUES ('WY');
GO
SET IDENTITY_INSERT dbo.DrugAlcoholTestType ON;
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (1, 'DOT Drug Test (Urine)', 1, 1, 'DOT Drug');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (2, 'DOT Breath Alcohol Test', 0, 1, 'DOT Alcohol');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (3, 'Drug Test', 1, 1, 'Drug');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (4, 'Alcohol Test', 0, 1, 'Alcohol');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (5, 'Non-DOT Drug Test (Urine)', 1, 0, 'Non-DOT Drug');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (6, 'Non-DOT Breath Alcohol Test', 0, 0, 'Non-DOT Alcohol');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (18, 'Non-DOT Panel 1', 1, 0, 'Panel 1');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (19, 'Non-DOT Panel 2', 1, 0, 'Panel 2');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (20, 'Non-DOT Panel 3', 1, 0, 'Panel 3');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (21, 'Non-DOT Panel 4', 1, 0, 'Panel 4');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (22, 'Non-DOT Panel 5', 1, 0, 'Panel 5');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (23, 'Non-DOT Panel 6', 1, 0, 'Panel 6');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (24, 'Non-DOT Panel 7', 1, 0, 'Panel 7');
INSERT INTO dbo.DrugAlcoholTestType ([ID], [Name], [IsDrugTest], [IsTestDOT], [i3Name]) VALUES (25, 'Non-DOT Panel 8', 1, 0, 'Panel 8');
SET IDENTITY_INSERT dbo.DrugAlcoholTestType OFF;
GO
SET IDENTITY_INSERT dbo.DrugAlcoholTestReason ON;
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (1, 'Pre-Employment', 'Pre-Employment');
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (2, 'Post-Accident', 'Post-Accident');
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (3, 'Reasonable Suspicion', 'Reasonable Suspicion');
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (4, 'Return to Duty', 'Return to Duty');
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (5, 'Follow Up', 'Follow-Up');
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (6, 'Random', 'Random');
INSERT INTO dbo.DrugAlcoholTestReason ([ID], [Name], [i3Name]) VALUES (7, 'Other', 'Other');
SET IDENTITY_INSERT dbo.DrugAlcoholTestReason OFF;
GO
SET IDENTITY_INSERT dbo.DrugAlcoholTestStatus ON;
INSERT INTO dbo.DrugAlcoholTestStatus ([ID], [Name]) VALUES (1, 'Awaiting Test');
INSERT INTO dbo.DrugAlcoholTestStatus ([ID], [Name]) VALUES (2, 'Negative');
INSERT INTO dbo.DrugAlcoholTestStatus ([ID], [Name]) VALUES (3, 'Positive');
INSERT INTO dbo.DrugAlcoholTestStatus ([ID], [Name]) VALUES (4, 'Cancelled');
INSERT INTO dbo.DrugAlcoholTestStatus ([ID], [Name]) VALUES (5, 'Refusal');
INSERT INTO dbo.DrugAlcoholTestStatus ([ID], [Name]) VALUES (6, 'Not Tested');
SET IDENTITY_INSERT dbo.DrugAlcoholTestStatus OFF;
GO
SET IDENTITY_INSERT dbo.DrugAlcoholTestResult ON;
INSERT INTO dbo.DrugAlcoholTestResult ([ID]) VALUES (1);
INSERT INTO dbo.DrugAlcoholTestResult ([ID]) VALUES (2);
INSERT INTO dbo.DrugAlcoholTestResult ([ID]) VALUES (3);
INSERT INTO dbo.DrugAlcoholTestResult ([ID]) VALUES (4);
INSERT INTO dbo.DrugAlcoholTestResult ([ID]) VALUES (5);
INSERT INTO dbo.DrugAlcoholTestResult ([ID]) VALUES (18);
SET IDENTITY_INSERT dbo.DrugAlcoholTestResult OFF;
GO
SET IDENTITY_INSERT dbo.ContactTaskType ON;
INSERT INTO dbo.ContactTaskType ([ID], [Name], [Description], [BillableAmount], [QBItemName]) VALUES (1, 'MVR', 'Motor Vehicle Report', 0, 'MVR');
INSERT INTO dbo.ContactTaskType ([ID], [Name], [Description], [BillableAmount], [QBItemName]) VALUES (2, 'Driver File Review', '', 50, 'Driver File Review');
INSERT INTO dbo.ContactTaskType ([ID], [Name], [Description], [BillableAmount], [QBItemName]) VALUES (3, 'Site Visit', '', 150, 'Site Visit');
INSERT INTO dbo.ContactTaskType ([ID], [Name], [Description], [BillableAmount], [QBItemName]) VALUES (28, 'DACH Query', 'Drug & Alcohol Clearinghouse query', 5, 'DACH Query');
INSERT INTO dbo.ContactTaskType ([ID], [Name], [Description], [BillableAmount], [QBItemName]) VALUES (37, 'Out of Network Collection Fee', '', 35, 'GARVINEX:Out of Network Collection Fee');
INSERT INTO dbo.ContactTaskType ([ID], [Name], [Description], [BillableAmount], [QBItemName]) VALUES (51, '3rd Party Collection Overage', '', 25, '3rd Party Collection Overage');
SET IDENTITY_INSERT dbo.ContactTaskType OFF;
GO
SET IDENTITY_INSERT dbo.CustomerContactType ON;
INSERT INTO dbo.CustomerContactType ([ID], [Name], [QuickPhoneTask], [QuickEmailTask], [QuickMvrTask], [QuickComplianceCheckTask]) VALUES (1, 'Phone Call', 1, 0, 0, 0);
INSERT INTO dbo.CustomerContactType ([ID], [Name], [QuickPhoneTask], [QuickEmailTask], [QuickMvrTask], [QuickComplianceCheckTask]) VALUES (2, 'Email', 0, 1, 0, 0);
INSERT INTO dbo.CustomerContactType ([ID], [Name], [QuickPhoneTask], [QuickEmailTask], [QuickMvrTask], [QuickComplianceCheckTask]) VALUES (3, 'Meeting', 0, 0, 0, 0);
INSERT INTO dbo.CustomerContactType ([ID], [Name], [QuickPhoneTask], [QuickEmailTask], [QuickMvrTask], [QuickComplianceCheckTask]) VALUES (4, 'Site Visit', 0, 0, 0, 0);
INSERT INTO dbo.CustomerContactType ([ID], [Name], [QuickPhoneTask], [QuickEmailTask], [QuickMvrTask], [QuickComplianceCheckTask]) VALUES (5, 'MVR', 0, 0, 1, 0);
INSERT INTO dbo.CustomerContactType ([ID], [Name], [QuickPhoneTask], [QuickEmailTask], [QuickMvrTask], [QuickComplianceCheckTask]) VALUES (6, 'Compliance Check', 0, 0, 0, 1);
SET IDENTITY_INSERT dbo.CustomerContactType OFF;
GO
SET IDENTITY_INSERT dbo.ContractServiceItems ON;
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (1, 'Driver Qualification Files', 1, 'DQF');
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (13, 'MVR', 1, 'MVR');
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (30, 'Annual MVR', 1, 'AnnualMVR');
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (31, 'Offsite Drug Testing', 2, 'Offsite');
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (32, 'Onsite Drug Testing', 2, 'Onsite');
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (81, 'DACH Queries', 1, 'DACH');
INSERT INTO dbo.ContractServiceItems ([ID], [Name], [CategoryId], [InternalCode]) VALUES (91, 'Live MVR Monitoring', 1, 'LiveMVR');
SET IDENTITY_INSERT dbo.ContractServiceItems OFF;
GO
SET IDENTITY_INSERT dbo.ProspectAction ON;
INSERT INTO dbo.ProspectAction ([ID], [Name]) VALUES (1, 'Call');
INSERT INTO dbo.ProspectAction ([ID], [Name]) VALUES (2, 'Email');
INSERT INTO dbo.ProspectAction ([ID], [Name]) VALUES (3, 'Mail');
INSERT INTO dbo.ProspectAction ([ID], [Name]) VALUES (8, 'Meeting');
INSERT INTO dbo.ProspectAction ([ID], [Name]) VALUES (10, 'Proposal');
SET IDENTITY_INSERT dbo.ProspectAction OFF;
GO
SET IDENTITY_INSERT dbo.ProspectSource ON;
INSERT INTO dbo.ProspectSource ([ID], [Name]) VALUES (1, 'Referral');
INSERT INTO dbo.ProspectSource ([ID], [Name]) VALUES (2, 'Website');
INSERT INTO dbo.ProspectSource ([ID], [Name]) VALUES (3, 'Trade Show');
SET IDENTITY_INSERT dbo.ProspectSource OFF;
GO
SET IDENTITY_INSERT dbo.TrainingTopic ON;
INSERT INTO dbo.TrainingTopic ([ID], [Name], [Description], [LMS], [QuizPassPercent]) VALUES (1, 'Defensive Driving', 'Defensive driving basics', 0, 80);
INSERT INTO dbo.TrainingTopic ([ID], [Name], [Description], [LMS], [QuizPassPercent]) VALUES (2, 'Hours of Service', 'HOS rules', 0, 80);
INSERT INTO dbo.TrainingTopic ([ID], [Name], [Description], [LMS], [QuizPassPercent]) VALUES (3, 'Drug & Alcohol Awareness', 'Supervisor reasonable suspicion training', 0, 80);
SET IDENTITY_INSERT dbo.TrainingTopic OFF;
GO
SET IDENTITY_INSERT dbo.PartnerAgreement ON;
INSERT INTO dbo.PartnerAgreement ([ID], [Name], [MinTerm]) VALUES (1, 'Standard', '12');
INSERT INTO dbo.PartnerAgreement ([ID], [Name], [MinTerm]) VALUES (2, 'Partner', '24');
SET IDENTITY_INSERT dbo.PartnerAgreement OFF;
GO
SET IDENTITY_INSERT dbo.VehicleType ON;
INSERT INTO dbo.VehicleType ([ID], [Name]) VALUES (1, 'Tractor');
INSERT INTO dbo.VehicleType ([ID], [Name]) VALUES (2, 'Trailer');
INSERT INTO dbo.VehicleType ([ID], [Name]) VALUES (3, 'Straight Truck');
INSERT INTO dbo.VehicleType ([ID], [Name]) VALUES (4, 'Bus');
INSERT INTO dbo.VehicleType ([ID], [Name]) VALUES (5, 'Van');
SET IDENTITY_INSERT dbo.VehicleType OFF;
GO
SET IDENTITY_INSERT dbo.VehicleFuelType ON;
INSERT INTO dbo.VehicleFuelType ([ID], [Name]) VALUES (1, 'Diesel');
INSERT INTO dbo.VehicleFuelType ([ID], [Name]) VALUES (2, 'Gasoline');
INSERT INTO dbo.VehicleFuelType ([ID], [Name]) VALUES (3, 'CNG');
INSERT INTO dbo.VehicleFuelType ([ID], [Name]) VALUES (4, 'Electric');
SET IDENTITY_INSERT dbo.VehicleFuelType OFF;
GO
SET IDENTITY_INSERT dbo.CustomerType ON;
INSERT INTO dbo.CustomerType ([ID], [Name]) VALUES (1, 'Carrier');
INSERT INTO dbo.CustomerType ([ID], [Name]) VALUES (2, 'Broker');
INSERT INTO dbo.CustomerType ([ID], [Name]) VALUES (3, 'Private Fleet');
SET IDENTITY_INSERT dbo.CustomerType OFF;
GO
SET IDENTITY_INSERT dbo.CustomerClientType ON;
INSERT INTO dbo.CustomerClientType ([ID], [Name]) VALUES (1, 'Client');
INSERT INTO dbo.CustomerClientType ([ID], [Name]) VALUES (2, 'Employment Agency');
SET IDENTITY_INSERT dbo.CustomerClientType OFF;
GO
SET IDENTITY_INSERT dbo.ClientStaffCategory ON;
INSERT INTO dbo.ClientStaffCategory ([ID], [Name]) VALUES (1, 'Owner');
INSERT INTO dbo.ClientStaffCategory ([ID], [Name]) VALUES (2, 'Safety Manager');
INSERT INTO dbo.ClientStaffCategory ([ID], [Name]) VALUES (3, 'Dispatcher');
INSERT INTO dbo.ClientStaffCategory ([ID], [Name]) VALUES (4, 'Billing');
SET IDENTITY_INSERT dbo.ClientStaffCategory OFF;
GO
SET IDENTITY_INSERT dbo.ContractEndReason ON;
INSERT INTO dbo.ContractEndReason ([ID], [Name]) VALUES (1, 'Out of Business');
INSERT INTO dbo.ContractEndReason ([ID], [Name]) VALUES (2, 'Switched Provider');
INSERT INTO dbo.ContractEndReason ([ID], [Name]) VALUES (3, 'Non-Payment');
SET IDENTITY_INSERT dbo.ContractEndReason OFF;
GO
SET IDENTITY_INSERT dbo.RegistrationDocType ON;
INSERT INTO dbo.RegistrationDocType ([ID], [Name]) VALUES (1, 'IFTA');
INSERT INTO dbo.RegistrationDocType ([ID], [Name]) VALUES (2, 'IRP');
INSERT INTO dbo.RegistrationDocType ([ID], [Name]) VALUES (3, 'UCR');
INSERT INTO dbo.RegistrationDocType ([ID], [Name]) VALUES (4, 'Hazmat Permit');
INSERT INTO dbo.RegistrationDocType ([ID], [Name]) VALUES (5, 'Operating Authority');
SET IDENTITY_INSERT dbo.RegistrationDocType OFF;
GO
SET IDENTITY_INSERT dbo.EmployeeTimeType ON;
INSERT INTO dbo.EmployeeTimeType ([ID], [Name]) VALUES (1, 'Regular');
INSERT INTO dbo.EmployeeTimeType ([ID], [Name]) VALUES (2, 'Travel');
INSERT INTO dbo.EmployeeTimeType ([ID], [Name]) VALUES (3, 'Vacation');
SET IDENTITY_INSERT dbo.EmployeeTimeType OFF;
GO
SET IDENTITY_INSERT dbo.ServiceContractBillPeriod ON;
INSERT INTO dbo.ServiceContractBillPeriod ([ID], [Name]) VALUES (1, 'Monthly');
INSERT INTO dbo.ServiceContractBillPeriod ([ID], [Name]) VALUES (2, 'Quarterly');
INSERT INTO dbo.ServiceContractBillPeriod ([ID], [Name]) VALUES (3, 'Annually');
SET IDENTITY_INSERT dbo.ServiceContractBillPeriod OFF;
GO
SET IDENTITY_INSERT dbo.IncidentCodePoint ON;
INSERT INTO dbo.IncidentCodePoint ([ID], [CodeName], [DefaultPoints]) VALUES (1, 'Speeding', 2);
INSERT INTO dbo.IncidentCodePoint ([ID], [CodeName], [DefaultPoints]) VALUES (2, 'Reckless Driving', 5);
INSERT INTO dbo.IncidentCodePoint ([ID], [CodeName], [DefaultPoints]) VALUES (3, 'DUI', 10);
SET IDENTITY_INSERT dbo.IncidentCodePoint OFF;
GO
INSERT INTO dbo.ViolationCodes ([Code], [Description]) VALUES ('392.2', 'Local laws');
INSERT INTO dbo.ViolationCodes ([Code], [Description]) VALUES ('395.8', 'Log violation');
INSERT INTO dbo.ViolationCodes ([Code], [Description]) VALUES ('396.3', 'Inspection/repair and maintenance');
GO
-- one row per day, 2015 through 2040 (the calendar cross-joins it)
INSERT INTO dbo.DateRange (DateField) SELECT DATEADD(day, a.n + b.n * 10 + c.n * 100 + d.n * 1000, '1/1/2015') FROM (VALUES (0),(1),(2),(3),(4),(5),(6),(7),(8),(9)) a(n), (VALUES (0),(1),(2),(3),(4),(5),(6),(7),(8),(9)) b(n), (VALUES (0),(1),(2),(3),(4),(5),(6),(7),(8),(9)) c(n), (VALUES (0),(1),(2),(3),(4),(5),(6),(7),(8),(9)) d(n) WHERE a.n + b.n * 10 + c.n * 100 + d.n * 1000 < 9497;
GO
SET IDENTITY_INSERT dbo.Employee ON;
INSERT INTO dbo.Employee ([ID], [UserName], [FirstName], [LastName], [Email], [Inactive], [UserTypeID], [ContractManager], [ContractSpecialist], [OBDAVIOEmployee]) VALUES (1, 'admin', 'Ada', 'Admin', 'admin@obdavio.test', 0, 1, 1, 1, 1);
SET IDENTITY_INSERT dbo.Employee OFF;
GO
INSERT INTO dbo.UserPermission (UserID, PermissionID) SELECT 1, ID FROM dbo.Permission;
GO
SET IDENTITY_INSERT dbo.Customer ON;
INSERT INTO dbo.Customer ([ID], [Name], [Address1], [City], [State], [Zip], [DOTNumber], [Email], [Phone1], [PrimaryContact], [InActive], [TypeID], [ClientTypeID], [enteredBy], [enteredDate]) VALUES (1, 'Bayou Freight LLC', '200 River Road', 'Baton Rouge', 'LA', '70802', '1234567', 'safety@bayoufreight.test', '225-555-0200', 'Pat Client', 0, 1, 1, 'SETUP', GETDATE());
SET IDENTITY_INSERT dbo.Customer OFF;
GO
SET IDENTITY_INSERT dbo.ServiceContract ON;
INSERT INTO dbo.ServiceContract ([ID], [CustomerID], [Status], [DbaName], [Address1], [City], [State], [Zip], [Email], [Phone1], [PrimaryContact], [PrimaryContactEmail], [ContractDate], [ContractManagerID], [BillPeriodID], [enteredBy], [enteredDate]) VALUES (1, 1, 'Active', 'Bayou Freight', '200 River Road', 'Baton Rouge', 'LA', '70802', 'safety@bayoufreight.test', '225-555-0200', 'Pat Client', 'safety@bayoufreight.test', '1/1/2024', 1, 1, 'SETUP', GETDATE());
SET IDENTITY_INSERT dbo.ServiceContract OFF;
GO
INSERT INTO dbo.ServiceContractSpecialist ([ServiceContractID], [EmployeeID]) VALUES (1, 1);
GO
INSERT INTO dbo.ContractServiceMap ([ServiceContractID], [ServiceItemID], [Checked]) VALUES (1, 1, 1);
INSERT INTO dbo.ContractServiceMap ([ServiceContractID], [ServiceItemID], [Checked]) VALUES (1, 13, 1);
INSERT INTO dbo.ContractServiceMap ([ServiceContractID], [ServiceItemID], [Checked]) VALUES (1, 31, 1);
GO
SET IDENTITY_INSERT dbo.Driver ON;
INSERT INTO dbo.Driver ([ID], [ContractID], [FirstName], [LastName], [Email], [DLNumber], [DLState], [DLClass], [DLExpire], [DOB], [CDL], [Terminated], [ApplicantOnly], [DriverAccountID], [EnteredBy], [EnteredDate]) VALUES (1, 1, 'Dale', 'Driver', 'driver@example.test', 'D1234567', 'LA', 'A', '6/30/2030', '3/15/1980', 1, 0, 0, 1, 'SETUP', GETDATE());
SET IDENTITY_INSERT dbo.Driver OFF;
GO
SET IDENTITY_INSERT dbo.web_DriverAccount ON;
INSERT INTO dbo.web_DriverAccount ([id], [email], [nameFirst], [nameLast], [phone]) VALUES (1, 'driver@example.test', 'Dale', 'Driver', '225-555-0300');
SET IDENTITY_INSERT dbo.web_DriverAccount OFF;
GO
SET IDENTITY_INSERT dbo.web_ClientAccount ON;
INSERT INTO dbo.web_ClientAccount ([id], [username], [email], [nameFirst], [nameLast], [AccessSuspended], [primaryContractId]) VALUES (1, 'client', 'safety@bayoufreight.test', 'Pat', 'Client', 0, 1);
SET IDENTITY_INSERT dbo.web_ClientAccount OFF;
GO
INSERT INTO dbo.web_ClientContractsMap ([clientId], [contractId]) VALUES (1, 1);
GO
INSERT INTO dbo.web_ClientPermsMap (clientId, permId) SELECT 1, id FROM dbo.web_ClientPerms;
GO
