-- The automation server's default alerts (ContractID 0) have empty notes: its settings screen shows them as text.
UPDATE dbo.AutomationServer_Alert2 SET Notes = '' WHERE Notes IS NULL AND ContractID = 0;
GO
