-- The queued e-mail's second to fifth attachments (AutoSync's SendAllEmails reads them as bytes and lengths; the
-- desktop program's DPQ status e-mail writes them): the columns were typed as text, so they are made anew.
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentData2;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentData3;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentData4;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentData5;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentLength2;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentLength3;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentLength4;
ALTER TABLE dbo.AutomationServer_EmailsSent DROP COLUMN AttachmentLength5;
ALTER TABLE dbo.AutomationServer_EmailsSent ADD AttachmentData2 varbinary(max) NULL, AttachmentData3 varbinary(max) NULL,
    AttachmentData4 varbinary(max) NULL, AttachmentData5 varbinary(max) NULL, AttachmentLength2 bigint NULL,
    AttachmentLength3 bigint NULL, AttachmentLength4 bigint NULL, AttachmentLength5 bigint NULL;
GO
-- The service agreement template the desktop program's template screen edits (RTF).
UPDATE dbo.Company SET ServiceAgreementTemplate = '{\rtf1\ansi\deff0 {\fonttbl {\f0 Arial;}}\f0\fs20 Service Agreement\par}' WHERE ServiceAgreementTemplate IS NULL;
GO
