-- What the billing navigator reads of the seed rows: each bill period's invoice line text and QuickBooks item, and the
-- seeded contract's bill amount (it bills monthly). Loaded after 01-06.

UPDATE dbo.ServiceContractBillPeriod SET InvoiceDesc='Monthly Compliance Management', QBItemName='Compliance Management' WHERE Name='Monthly' AND InvoiceDesc IS NULL;
UPDATE dbo.ServiceContractBillPeriod SET InvoiceDesc='Quarterly Compliance Management', QBItemName='Compliance Management' WHERE Name='Quarterly' AND InvoiceDesc IS NULL;
UPDATE dbo.ServiceContractBillPeriod SET InvoiceDesc='Annual Compliance Management', QBItemName='Compliance Management' WHERE Name='Annually' AND InvoiceDesc IS NULL;
UPDATE dbo.ServiceContract SET BillAmount=350 WHERE ID=1 AND BillAmount IS NULL;
GO
