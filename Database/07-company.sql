-- The service agreement template the desktop program's template screen edits (RTF).
UPDATE dbo.Company SET ServiceAgreementTemplate = '{\rtf1\ansi\deff0 {\fonttbl {\f0 Arial;}}\f0\fs20 Service Agreement\par}' WHERE ServiceAgreementTemplate IS NULL;
GO
