-- The automation servers' SuperVision settings on the company row (T-SQL): sync clocks start in 2000, so the first
-- sync from the SFTP server reads every file there; the order service's web login (the stand-in takes any non-empty one).
UPDATE dbo.Company SET SuperVisionSyncFromTime = '2000-01-01', SuperVisionSyncToTime = '2000-01-01',
    SuperVisionWebLogin = 'obdavio', SuperVisionWebPassword = 'obdavio', SuperVisionWebDestination = 'http://127.0.0.1:8081/'
WHERE SuperVisionSyncToTime IS NULL;
-- AutoSync's MVR report mails go out from this address (EmailMvrReport); SendAllEmails sends as a company mail account.
INSERT INTO dbo.CompanyEmails ([Address], [User], [Password])
SELECT 'support@fleetdesk.example', 'support@fleetdesk.example', '' WHERE NOT EXISTS (SELECT 1 FROM dbo.CompanyEmails WHERE [User] = 'support@fleetdesk.example');
-- The driver portal's password-reset mail names its sender by id (ForgotPassword1: EmailFromId = 5).
SET IDENTITY_INSERT dbo.CompanyEmails ON;
INSERT INTO dbo.CompanyEmails ([id], [Address], [User], [Password])
SELECT 5, 'driverportal@obdavio.test', 'driverportal@obdavio.test', '' WHERE NOT EXISTS (SELECT 1 FROM dbo.CompanyEmails WHERE id = 5);
SET IDENTITY_INSERT dbo.CompanyEmails OFF;
