' TableAdapters the report functions use (their generated designer files are not in the repository): each runs its
' T-SQL against the schema with the caller's values as parameters.

Namespace dpDrugAlcoholTestRequestTableAdapters
    Partial Public Class DrugAlcoholTestRequestTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Looks up one test request by ID. The LEFT JOINs keep the request row even when its
        ''' contract, customer or vendor row is missing; ClientName or VendorName then come back
        ''' NULL. The single name after the SQL matches the single value Fill forwards.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT r.*, c.Name AS ClientName, v.Name AS VendorName" & vbCrLf &
                "FROM DrugAlcoholTestRequest r LEFT JOIN ServiceContract sc ON sc.ID = r.ContractID LEFT JOIN Customer c ON c.ID = sc.CustomerID LEFT JOIN Vendor v ON v.ID = r.VendorID" & vbCrLf &
                "WHERE r.ID = @RequestID", "RequestID")
        End Sub
        ''' <summary>
        ''' Forwards RequestID to FillTable. In every adapter here, the values Fill passes follow
        ''' the same order as the parameter names declared in the constructor. Keep the two lists
        ''' aligned whenever a parameter is added, removed or reordered.
        ''' </summary>
        Public Function Fill(dataTable As dpDrugAlcoholTestRequest.DrugAlcoholTestRequestDataTableDataTable, RequestID As Object) As Integer
            Return FillTable(dataTable, RequestID)
        End Function
    End Class
End Namespace

Namespace dsAccidentsReportTableAdapters
    Partial Public Class AccidentsTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's accidents, with the customer's contact block repeated on every row.
        ''' Both bounds are inclusive, so if AccidentDate carries a time of day, an EndDate at
        ''' midnight leaves out later accidents on that day. The INNER JOINs drop any accident whose
        ''' contract or customer row is missing. The names are declared StartDate, EndDate,
        ''' ContractID, which is the order Fill passes them, not the order they appear in the SQL.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact, c.DOTNumber, a.*" & vbCrLf &
                "FROM Accident a INNER JOIN ServiceContract sc ON sc.ID = a.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE a.ContractID = @ContractID AND a.AccidentDate >= @StartDate AND a.AccidentDate <= @EndDate" & vbCrLf &
                "ORDER BY a.AccidentDate", "StartDate", "EndDate", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsAccidentsReport.AccidentsDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsClientAttritionReportTableAdapters
    Partial Public Class ClientAttritionTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists contracts whose status is anything but 'Active'. A NULL Status is left out too,
        ''' since NULL &lt;&gt; 'Active' is not true in T-SQL. Appending '-1' to a year-month
        ''' StartMonth makes the first day of that month. The upper bound adds one month to EndMonth
        ''' and is exclusive, so all of EndMonth is covered. For example, equal StartMonth and
        ''' EndMonth select edits from the first of that month up to, but not including, the first
        ''' of the next. A NULL month makes the concatenation NULL under the default setting, and no
        ''' rows return.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, sc.Status, sc.ContractDate, sc.BillAmount, sc.editedDate AS StatusDate" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.Status <> 'Active' AND sc.editedDate >= CAST(@StartMonth + '-1' AS datetime) AND sc.editedDate < DATEADD(month, 1, CAST(@EndMonth + '-1' AS datetime))" & vbCrLf &
                "ORDER BY c.Name", "StartMonth", "EndMonth")
        End Sub
        Public Function Fill(dataTable As dsClientAttritionReport.ClientAttritionDataTable, StartMonth As Object, EndMonth As Object) As Integer
            Return FillTable(dataTable, StartMonth, EndMonth)
        End Function
    End Class
End Namespace

Namespace dsClientLossReportTableAdapters
    Partial Public Class ClientLossReportTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists non-active contracts with their specialist. SpecialistID 0 turns off the
        ''' specialist filter and UseDate 0 turns off the date filter, so 0 and 0 return every
        ''' non-active contract. Because the specialist tables are LEFT JOINed, a contract with two
        ''' specialists appears twice. A contract with none appears once with a NULL Specialist, but
        ''' only when SpecialistID is 0, since a NULL EmployeeID never equals a nonzero ID. The
        ''' editedDate bounds are inclusive.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, sc.Status, sc.ContractDate, sc.BillAmount, sc.editedDate AS StatusDate, e.FirstName + ' ' + e.LastName AS Specialist" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN ServiceContractSpecialist s ON s.ServiceContractID = sc.ID LEFT JOIN Employee e ON e.ID = s.EmployeeID" & vbCrLf &
                "WHERE sc.Status <> 'Active' AND (@SpecialistID = 0 OR s.EmployeeID = @SpecialistID)" & vbCrLf &
                "AND (@UseDate = 0 OR (sc.editedDate >= @StartDate AND sc.editedDate <= @EndDate))" & vbCrLf &
                "ORDER BY c.Name", "SpecialistID", "UseDate", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsClientLossReport.ClientLossReportDataTable, SpecialistID As Object, UseDate As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, SpecialistID, UseDate, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsClientMgmtNewReportTableAdapters
    Partial Public Class ClientMgmtNewTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists active contracts, one row per assigned specialist, with SpecialistID 0 meaning all
        ''' specialists. LastVisit comes from a correlated subquery: the latest StartTime among that
        ''' contract's contacts of type ContactType between StartDate and EndDate inclusive. The
        ''' dates and ContactType shape only LastVisit, not which contracts appear. A contract with
        ''' no matching contact is still listed, with LastVisit NULL.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.City, c.State, sc.Status, sc.BillAmount, e.FirstName + ' ' + e.LastName AS Specialist," & vbCrLf &
                "(SELECT MAX(cc.StartTime) FROM CustomerContact cc WHERE cc.ContractID = sc.ID AND cc.ContactTypeID = @ContactType AND cc.StartTime >= @StartDate AND cc.StartTime <= @EndDate) AS LastVisit" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN ServiceContractSpecialist s ON s.ServiceContractID = sc.ID LEFT JOIN Employee e ON e.ID = s.EmployeeID" & vbCrLf &
                "WHERE sc.Status = 'Active' AND (@SpecialistID = 0 OR s.EmployeeID = @SpecialistID)" & vbCrLf &
                "ORDER BY c.Name", "StartDate", "EndDate", "SpecialistID", "ContactType")
        End Sub
        Public Function Fill(dataTable As dsClientMgmtNewReport.ClientMgmtNewDataTableDataTable, StartDate As Object, EndDate As Object, SpecialistID As Object, ContactType As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, SpecialistID, ContactType)
        End Function
    End Class
End Namespace

Namespace dsClientValuationTableAdapters
    Partial Public Class ClientValuationTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Sums invoice totals per active contract. The date range sits in the LEFT JOIN's ON
        ''' clause rather than in WHERE, which keeps contracts that have no invoices in the range.
        ''' Those show Revenue 0 through ISNULL and Invoices 0 because COUNT(i.ID) skips NULLs. For
        ''' example, invoices of 100 and 50 in range give Revenue 150 and Invoices 2. Moving the
        ''' date test into WHERE would drop the zero-invoice contracts.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, ISNULL(SUM(i.Total), 0) AS Revenue, COUNT(i.ID) AS Invoices" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN Invoice i ON i.ContractID = sc.ID AND i.InvoiceDate >= @StartDate AND i.InvoiceDate <= @EndDate" & vbCrLf &
                "WHERE sc.Status = 'Active'" & vbCrLf &
                "GROUP BY sc.ID, c.Name" & vbCrLf &
                "ORDER BY c.Name", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsClientValuation.ClientValuationDataTableDataTable, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContactDetailReportTableAdapters
    Partial Public Class ContactDetailTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns one contact with its contract and customer block. The task tables are LEFT
        ''' JOINed, so there is one row per task, or a single row with NULL task columns when the
        ''' contact has no tasks. ContractID1 repeats cc.ContractID next to sc.ID AS ContractID.
        ''' EmployeeName is NULL when the employee row is missing or either name part is NULL, since
        ''' + on a NULL string yields NULL.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact," & vbCrLf &
                "c.primaryContactPhone1 AS PrimaryContactPhone1, c.primaryContactEmail AS PrimaryContactEmail, c.DOTNumber," & vbCrLf &
                "cc.ID, cc.ContractID AS ContractID1, e.FirstName + ' ' + e.LastName AS EmployeeName, cc.StartTime, cc.EndTime, ct.Name AS ContactTypeName," & vbCrLf &
                "cc.ShortDescription, cc.Description, cc.Location, cc.TravelTime, cc.EnteredBy, cc.EnteredDate, cc.EditedBy, cc.EditedDate," & vbCrLf &
                "t.ID AS ContactTaskID, tt.Name AS TaskName, t.Qty, t.Category, t.ItemDesc, t.Notes, t.Complete, t.InvoiceID" & vbCrLf &
                "FROM CustomerContact cc INNER JOIN ServiceContract sc ON sc.ID = cc.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN Employee e ON e.ID = cc.EmployeeID LEFT JOIN CustomerContactType ct ON ct.ID = cc.ContactTypeID" & vbCrLf &
                "LEFT JOIN CustomerContactTask t ON t.ContactID = cc.ID LEFT JOIN ContactTaskType tt ON tt.ID = t.TaskID" & vbCrLf &
                "WHERE cc.ID = @ContactID", "ContactID")
        End Sub
        Public Function Fill(dataTable As dsContactDetailReport.ContactDetailDataTableDataTable, ContactID As Object) As Integer
            Return FillTable(dataTable, ContactID)
        End Function
    End Class
End Namespace

Namespace dsContractAuditDriversReportTableAdapters
    Partial Public Class AuditTerminatedDriversTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's drivers whose TermDate falls in the inclusive range, sorted by last
        ''' then first name. A driver with a NULL TermDate fails both comparisons and is left out.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT d.*, c.Name AS ClientName FROM Driver d INNER JOIN ServiceContract sc ON sc.ID = d.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE d.ContractID = @ContractID AND d.TermDate >= @StartDate AND d.TermDate <= @EndDate" & vbCrLf &
                "ORDER BY d.LastName, d.FirstName", "StartDate", "EndDate", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractAuditDriversReport.AuditTerminatedDriversDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractAuditPrepFormTableAdapters
    Partial Public Class AuditPrepTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns the single contract's customer fields renamed to the audit form's legal, mailing
        ''' and owner headings. The INNER JOIN yields no row when ContractID has no contract or no
        ''' customer.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT c.Name AS LegalName, c.Address1 AS MailingAddress1, c.Address2 AS MailingAddress2, c.City AS MailingCity, c.State AS MailingState, c.Zip AS MailingZip," & vbCrLf &
                "sc.Address1 AS PhysicalAddress1, sc.City AS PhysicalCity, c.State AS PhysicalState, c.Zip AS PhysicalZip, c.Phone1 AS Phone, c.Fax, c.DOTNumber, c.PrimaryContact AS OwnerName" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.ID = @ContractID", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractAuditPrepForm.AuditPrepDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractContactsReportTableAdapters
    Partial Public Class ContactsTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's contacts in the inclusive StartTime range, one row per task through
        ''' the LEFT JOINed task tables. A contact with three tasks yields three rows, and one with
        ''' none yields a single row with NULL task columns. The task ID is renamed ID1 to sit
        ''' beside the contact's ID, and SuppressData is a constant 0. Rows are ordered by StartTime
        ''' only, so tasks of the same contact come in no set order.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact," & vbCrLf &
                "c.primaryContactPhone1 AS PrimaryContactPhone1, c.primaryContactEmail AS PrimaryContactEmail, c.DOTNumber," & vbCrLf &
                "cc.ID, e.FirstName, e.LastName, cc.StartTime, cc.EndTime, cc.ShortDescription, cc.Location, cc.Status, cc.Description, cc.TravelTime, ct.Name AS ContactType," & vbCrLf &
                "cc.EnteredBy, cc.EnteredDate, cc.EditedBy, cc.EditedDate, t.ID AS ID1, tt.Name AS TaskName, t.Qty, t.Category, t.ItemDesc, t.Notes, t.Complete, t.InvoiceID, 0 AS SuppressData" & vbCrLf &
                "FROM CustomerContact cc INNER JOIN ServiceContract sc ON sc.ID = cc.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN Employee e ON e.ID = cc.EmployeeID LEFT JOIN CustomerContactType ct ON ct.ID = cc.ContactTypeID" & vbCrLf &
                "LEFT JOIN CustomerContactTask t ON t.ContactID = cc.ID LEFT JOIN ContactTaskType tt ON tt.ID = t.TaskID" & vbCrLf &
                "WHERE cc.ContractID = @ContractID AND cc.StartTime >= @StartDate AND cc.StartTime <= @EndDate" & vbCrLf &
                "ORDER BY cc.StartTime", "ContractID", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsContractContactsReport.ContactsDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractDriversReportTableAdapters
    Partial Public Class DriversTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Filters one contract's drivers on two flags, with NULL read as 0. TerminatedStatus and
        ''' Applicants must each equal the stored flag exactly, so one call returns a single
        ''' combination, for example 0 and 0 for current non-applicant drivers. With UseDate 0 the
        ''' hire-date range is ignored; otherwise drivers with a NULL HireDate drop out. The six
        ''' names are declared in Fill's argument order, not the SQL's.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT d.*, c.Name AS ClientName FROM Driver d INNER JOIN ServiceContract sc ON sc.ID = d.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE d.ContractID = @ContractID AND ISNULL(d.Terminated, 0) = @TerminatedStatus AND ISNULL(d.ApplicantOnly, 0) = @Applicants" & vbCrLf &
                "AND (@UseDate = 0 OR (d.HireDate >= @StartDate AND d.HireDate <= @EndDate))" & vbCrLf &
                "ORDER BY d.LastName, d.FirstName", "TerminatedStatus", "UseDate", "StartDate", "EndDate", "Applicants", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractDriversReport.DriversDataTableDataTable, TerminatedStatus As Object, UseDate As Object, StartDate As Object, EndDate As Object, Applicants As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, TerminatedStatus, UseDate, StartDate, EndDate, Applicants, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractInspectionsReportTableAdapters
    Partial Public Class InspectionsTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's roadside inspections in the inclusive InspectionDate range, with
        ''' the customer block on each row. EvidenceOfRepair comes back under the alias
        ''' EvidenceOrRepair, and SupressData is a constant bit 0. Readers of the result see these
        ''' alias names, not the source column names.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact," & vbCrLf &
                "c.primaryContactPhone1 AS PrimaryContactPhone1, c.primaryContactEmail AS PrimaryContactEmail, c.DOTNumber," & vbCrLf &
                "r.ID, r.InspectionDate, r.DriverName, r.Vehicle1Desc, r.Vehicle2Desc, r.Vehicle3Desc, r.InspectionDesc, r.EnteredBy, r.EnteredDate, r.EditedBy, r.EditedDate," & vbCrLf &
                "r.HaveCopy, r.ViolationDiscovered, r.EvidenceOfRepair AS EvidenceOrRepair, CAST(0 AS bit) AS SupressData" & vbCrLf &
                "FROM RoadsideInspection r INNER JOIN ServiceContract sc ON sc.ID = r.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE r.ContractID = @ContractID AND r.InspectionDate >= @StartDate AND r.InspectionDate <= @EndDate" & vbCrLf &
                "ORDER BY r.InspectionDate", "ContractID", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsContractInspectionsReport.InspectionsDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractIssuesReportTableAdapters
    Partial Public Class IssuesTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's issues whose Status is not 'Closed'; a NULL Status also fails that
        ''' test and is left out. SortByDate is echoed back on every row, and Sort1 and Sort2 copy
        ''' DueDate and Category. The rows themselves come back by DueDate then Category whatever
        ''' SortByDate holds.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact," & vbCrLf &
                "c.primaryContactPhone1 AS PrimaryContactPhone1, c.primaryContactEmail AS PrimaryContactEmail, c.DOTNumber," & vbCrLf &
                "i.ID, i.Category, i.ItemDesc, i.IssueDate, i.DueDate, i.Description, i.Status, i.Priority, i.EnteredBy, i.EnteredDate, i.EditedBy, i.EditedDate," & vbCrLf &
                "CAST(0 AS bit) AS SupressData, i.DueDate AS Sort1, i.Category AS Sort2, @SortByDate AS SortByDate" & vbCrLf &
                "FROM Issues i INNER JOIN ServiceContract sc ON sc.ID = i.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE i.ContractID = @ContractID AND i.Status <> 'Closed'" & vbCrLf &
                "ORDER BY i.DueDate, i.Category", "SortByDate", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractIssuesReport.IssuesDataTableDataTable, SortByDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, SortByDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractNotesReportTableAdapters
    Partial Public Class NotesTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's notes in the inclusive NoteDate range, oldest first. Each row
        ''' carries the customer block and a constant SupressData bit 0.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact," & vbCrLf &
                "c.primaryContactPhone1 AS PrimaryContactPhone1, c.primaryContactEmail AS PrimaryContactEmail, c.DOTNumber," & vbCrLf &
                "n.ID, n.NoteDate, n.Note, CAST(0 AS bit) AS SupressData" & vbCrLf &
                "FROM ContractNote n INNER JOIN ServiceContract sc ON sc.ID = n.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE n.ContractID = @ContractID AND n.NoteDate >= @StartDate AND n.NoteDate <= @EndDate" & vbCrLf &
                "ORDER BY n.NoteDate", "ContractID", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsContractNotesReport.NotesDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractRegDocListingTableAdapters
    Partial Public Class ContractRegDocListingTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Declares no parameter names because the query has none. Lists non-archived registration
        ''' documents of every active contract, treating a NULL Archive flag as not archived. A
        ''' document whose TypeID has no type row is dropped by the INNER JOIN. Rows are sorted by
        ''' customer then document type.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, t.Name AS DocType, r.ExpDate, r.Notes" & vbCrLf &
                "FROM RegistrationDoc r INNER JOIN RegistrationDocType t ON t.ID = r.TypeID INNER JOIN ServiceContract sc ON sc.ID = r.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.Status = 'Active' AND ISNULL(r.Archive, 0) = 0" & vbCrLf &
                "ORDER BY c.Name, t.Name")
        End Sub
        ''' <summary>
        ''' Calls FillTable with the table alone, matching the empty name list above.
        ''' </summary>
        Public Function Fill(dataTable As dsContractRegDocListing.ContractRegDocListingDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
    Partial Public Class IRPIFTATableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists active contracts whose customer has IFTAApplicable set to 1; a NULL flag is read
        ''' as 0 and excluded.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.City, c.State, c.IFTAApplicable, c.DOTNumber" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.Status = 'Active' AND ISNULL(c.IFTAApplicable, 0) = 1" & vbCrLf &
                "ORDER BY c.Name")
        End Sub
        Public Function Fill(dataTable As dsContractRegDocListing.IRPIFTADataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

Namespace dsContractRegistrationDocsReportTableAdapters
    Partial Public Class RegistrationDocTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Applies the same archive rule as the listing adapter, with NULL counting as not
        ''' archived, but to one ContractID. It has no status check on the contract, and rows are
        ''' ordered by document type.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.City, c.State, c.Zip, c.DOTNumber, r.ID, t.Name AS DocType, r.ExpDate, r.Notes" & vbCrLf &
                "FROM RegistrationDoc r INNER JOIN RegistrationDocType t ON t.ID = r.TypeID INNER JOIN ServiceContract sc ON sc.ID = r.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE r.ContractID = @ContractID AND ISNULL(r.Archive, 0) = 0" & vbCrLf &
                "ORDER BY t.Name", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractRegistrationDocsReport.RegistrationDocDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractTrainingReportTableAdapters
    Partial Public Class TrainingTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's training records. UseDate 0 ignores the range; any other value
        ''' keeps only TrainingDate between StartDate and EndDate inclusive. The topic table is LEFT
        ''' JOINed, so a record with an unknown TopicID still appears with a NULL Topic. Sorting by
        ''' driver name and then date keeps each driver's records together in time order.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.DOTNumber, t.ID, t.DriverName, tp.Name AS Topic, t.SpecificTopic, t.TrainingDate, t.ExpireDate, t.TrainingStatus, t.TrainingScore, t.Notes" & vbCrLf &
                "FROM Training t INNER JOIN ServiceContract sc ON sc.ID = t.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID LEFT JOIN TrainingTopic tp ON tp.ID = t.TopicID" & vbCrLf &
                "WHERE t.ContractID = @ContractID AND (@UseDate = 0 OR (t.TrainingDate >= @StartDate AND t.TrainingDate <= @EndDate))" & vbCrLf &
                "ORDER BY t.DriverName, t.TrainingDate", "ContractID", "UseDate", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsContractTrainingReport.TrainingDataTableDataTable, ContractID As Object, UseDate As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, UseDate, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractVehiclesReportTableAdapters
    Partial Public Class VehicleTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists every vehicle of one contract, in service or not, with the customer block repeated
        ''' on each row. gvwr is renamed GVWR. The type comes through a LEFT JOIN, so an unmatched
        ''' TypeID gives a NULL VehicleType rather than dropping the vehicle.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.Address1, c.Address2, c.City, c.State, c.Zip, c.Phone1, c.Phone2, c.Fax, c.Email, c.Website, c.PrimaryContact," & vbCrLf &
                "c.primaryContactPhone1 AS PrimaryContactPhone1, c.primaryContactEmail AS PrimaryContactEmail, c.DOTNumber," & vbCrLf &
                "v.ID, v.Unit, v.UnitYear, v.Make, v.Model, v.VIN, v.gvwr AS GVWR, v.PAIDue, v.TagNumber, v.TagExpiration, v.TireSize, vt.Name AS VehicleType, v.Location," & vbCrLf &
                "v.NotInService, v.NotInServiceDate, v.Notes, v.EnteredDate, v.TagState, v.ELDCompanyName, v.ELDDeviceName, v.ELDYear, v.OwnedLeased" & vbCrLf &
                "FROM Vehicle v INNER JOIN ServiceContract sc ON sc.ID = v.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID LEFT JOIN VehicleType vt ON vt.ID = v.TypeID" & vbCrLf &
                "WHERE v.ContractID = @ContractID" & vbCrLf &
                "ORDER BY v.Unit", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractVehiclesReport.VehicleDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
    Partial Public Class VehicleTankerInspectionTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's vehicles with their tanker columns, leaving out vehicles flagged
        ''' NotInService, where NULL counts as in service. The TankerXExpire and TankerXExpireDate
        ''' columns come in pairs for E, I, K, P and V.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.DOTNumber, v.ID, v.Unit, v.VIN, v.TankerEExpire, v.TankerEExpireDate, v.TankerIExpire, v.TankerIExpireDate," & vbCrLf &
                "v.TankerKExpire, v.TankerKExpireDate, v.TankerPExpire, v.TankerPExpireDate, v.TankerVExpire, v.TankerVExpireDate" & vbCrLf &
                "FROM Vehicle v INNER JOIN ServiceContract sc ON sc.ID = v.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE v.ContractID = @ContractID AND ISNULL(v.NotInService, 0) = 0" & vbCrLf &
                "ORDER BY v.Unit", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsContractVehiclesReport.VehicleTankerInspectionDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsCustomerPricingReportTableAdapters
    Partial Public Class CustomerPricingTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Takes no parameters and returns each customer's price per task beside the task type's
        ''' BillableAmount, renamed StandardPrice. Only customers with pricing rows appear, because
        ''' both joins are INNER.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT c.ID AS CustomerID, c.Name, tt.Name AS TaskName, tt.BillableAmount AS StandardPrice, p.Price" & vbCrLf &
                "FROM CustomerPricing p INNER JOIN Customer c ON c.ID = p.CustomerID INNER JOIN ContactTaskType tt ON tt.ID = p.TaskID" & vbCrLf &
                "ORDER BY c.Name, tt.Name")
        End Sub
        Public Function Fill(dataTable As dsCustomerPricingReport.CustomerPricingDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

Namespace dsDocumentsLogReportTableAdapters
    Partial Public Class DocumentsLogReportTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists documents entered from StartDate up to the day after EndDate, exclusive, so a
        ''' document entered late on EndDate is still included. If EndDate is midnight of day D, the
        ''' bound is midnight of D+1. ContractID 0 lists every contract. Category and subcategory
        ''' are LEFT JOINed, so missing ones only give NULL names.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT d.ID, d.ContractID, c.Name, cat.Name AS Category, sub.Name AS SubCategory, d.DocName, d.EnteredBy, d.EnteredDate, d.DocReviewed, d.DocReviewedBy, d.DocReviewedDate" & vbCrLf &
                "FROM DocumentsNew d INNER JOIN ServiceContract sc ON sc.ID = d.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN DocumentCatagoriesNew cat ON cat.ID = d.CategoryID LEFT JOIN DocumentsSubCategory sub ON sub.ID = d.SubCategoryID" & vbCrLf &
                "WHERE (@ContractID = 0 OR d.ContractID = @ContractID) AND d.EnteredDate >= @StartDate AND d.EnteredDate < DATEADD(day, 1, @EndDate)" & vbCrLf &
                "ORDER BY d.EnteredDate", "StartDate", "EndDate", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsDocumentsLogReport.DocumentsLogReportDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsDriverDetailReportTableAdapters
    Partial Public Class DriverDetailReport2TableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Takes no parameters and lists drivers not marked terminated, with NULL counting as not
        ''' terminated, across all active contracts. Rows are sorted by client then driver name.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT d.*, c.Name AS ClientName FROM Driver d INNER JOIN ServiceContract sc ON sc.ID = d.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.Status = 'Active' AND ISNULL(d.Terminated, 0) = 0" & vbCrLf &
                "ORDER BY c.Name, d.LastName, d.FirstName")
        End Sub
        Public Function Fill(dataTable As dsDriverDetailReport.DiverDetailReport2DataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
    Partial Public Class DriverDetailReportTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT d.*, c.Name AS ClientName FROM Driver d INNER JOIN ServiceContract sc ON sc.ID = d.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE d.ContractID IN (@ids)" & vbCrLf &
                "ORDER BY c.Name, d.LastName, d.FirstName", "ids")
        End Sub
        Public Function Fill(dataTable As dsDriverDetailReport.DriverDetailReportDataTableDataTable, ids As Object) As Integer
            Return FillTable(dataTable, ids)
        End Function
    End Class
End Namespace

Namespace dsDrugAlcoholReportTableAdapters
    Partial Public Class DrugAlcoholTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's drug and alcohol tests in the inclusive TestDate range. Test type
        ''' and reason are LEFT JOINed, so an unmatched ID leaves TestType or TestReason NULL rather
        ''' than dropping the test.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.DOTNumber, t.ID, t.DriverName, tt.Name AS TestType, tr.Name AS TestReason, t.TestDate, t.Status, t.Results, t.Completed, t.CompletedDate" & vbCrLf &
                "FROM DrugAlcoholTest t INNER JOIN ServiceContract sc ON sc.ID = t.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "LEFT JOIN DrugAlcoholTestType tt ON tt.ID = t.TestTypeID LEFT JOIN DrugAlcoholTestReason tr ON tr.ID = t.TestReasonID" & vbCrLf &
                "WHERE t.ContractID = @ContractID AND t.TestDate >= @StartDate AND t.TestDate <= @EndDate" & vbCrLf &
                "ORDER BY t.TestDate", "ContractID", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsDrugAlcoholReport.DrugAlcoholDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsDrugTestViolationLetterTableAdapters
    Partial Public Class DrugTestViolationLetterTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns one test by ID with the driver's licence fields and the client's address. The
        ''' INNER JOINs return nothing if the test's contract or customer row is missing.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT t.ID, t.DriverName, t.DLNumber, t.DLState, t.TestDate, t.Results, tt.Name AS TestType, c.Name AS ClientName, c.Address1, c.City, c.State, c.Zip, c.DOTNumber" & vbCrLf &
                "FROM DrugAlcoholTest t INNER JOIN ServiceContract sc ON sc.ID = t.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID LEFT JOIN DrugAlcoholTestType tt ON tt.ID = t.TestTypeID" & vbCrLf &
                "WHERE t.ID = @ID", "ID")
        End Sub
        Public Function Fill(dataTable As dsDrugTestViolationLetter.DrugTestViolationLetterDataTableDataTable, ID As Object) As Integer
            Return FillTable(dataTable, ID)
        End Function
    End Class
End Namespace

Namespace dsEmployeeActivityReportTableAdapters
    Partial Public Class ActivityLogReportNewTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Merges two activity sources with UNION ALL, each gated by its own flag. The EditLog
        ''' branch runs only when ActivityEdit is 1 and the LogInOff branch only when ActivityLogin
        ''' is 1, so both flags at 0 yield no rows. The range runs from StartDate inclusive to
        ''' EndDate exclusive. An empty UsernameList keeps every user; otherwise it must equal one
        ''' username exactly. A nonzero ContractID filters edits on ItemID but has no effect on
        ''' login rows, which put UserID in ItemID and empty strings in FieldName and OldValue.
        ''' Column names come from the first branch, and ORDER BY 2 sorts the merged rows by
        ''' ActivityDate.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT l.EditBy AS Username, l.EditDate AS ActivityDate, l.Item, l.ItemID, l.FieldName, l.OldValue, l.NewValue, 'Edit' AS ActivityType" & vbCrLf &
                "FROM EditLog l" & vbCrLf &
                "WHERE @ActivityEdit = 1 AND l.EditDate >= @StartDate AND l.EditDate < @EndDate AND (@UsernameList = '' OR l.EditBy = @UsernameList) AND (@ContractID = 0 OR l.ItemID = @ContractID)" & vbCrLf &
                "UNION ALL" & vbCrLf &
                "SELECT e.UserName, o.DateStamp, 'Login', o.UserID, '', '', o.LogAction, 'Login'" & vbCrLf &
                "FROM LogInOff o INNER JOIN Employee e ON e.ID = o.UserID" & vbCrLf &
                "WHERE @ActivityLogin = 1 AND o.DateStamp >= @StartDate AND o.DateStamp < @EndDate AND (@UsernameList = '' OR e.UserName = @UsernameList)" & vbCrLf &
                "ORDER BY 2", "StartDate", "EndDate", "ContractID", "UsernameList", "ActivityLogin", "ActivityEdit", "ActivityGmail", "ActivityDelete", "ActivityIntegration")
        End Sub
        Public Function Fill(dataTable As dsEmployeeActivityReport.ActivityLogReportNewDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object, UsernameList As Object, ActivityLogin As Object, ActivityEdit As Object, ActivityGmail As Object, ActivityDelete As Object, ActivityIntegration As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID, UsernameList, ActivityLogin, ActivityEdit, ActivityGmail, ActivityDelete, ActivityIntegration)
        End Function
    End Class
End Namespace

Namespace dsFleetMaintServiceRecordReportTableAdapters
    Partial Public Class FleetMaintServiceRecordsTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists service items between StartDate and EndDate inclusive, where ContractID 0 and
        ''' VehicleID 0 each turn off their filter. Vehicle details and the client name come through
        ''' INNER JOINs, so an item whose vehicle, contract or customer row is missing is dropped.
        ''' Rows are sorted by unit, then service date.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT s.*, v.Unit, v.VIN, v.Make, v.Model, c.Name AS ClientName" & vbCrLf &
                "FROM VehicleServiceItems s INNER JOIN Vehicle v ON v.ID = s.vehicleId INNER JOIN ServiceContract sc ON sc.ID = v.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE s.serviceDate >= @StartDate AND s.serviceDate <= @EndDate AND (@ContractID = 0 OR s.contractId = @ContractID) AND (@VehicleID = 0 OR s.vehicleId = @VehicleID)" & vbCrLf &
                "ORDER BY v.Unit, s.serviceDate", "StartDate", "EndDate", "ContractID", "VehicleID")
        End Sub
        Public Function Fill(dataTable As dsFleetMaintServiceRecordReport.FleetMaintServiceRecordsDataTable, StartDate As Object, EndDate As Object, ContractID As Object, VehicleID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID, VehicleID)
        End Function
    End Class
End Namespace

Namespace dsGARVINEXVendorAuditReportTableAdapters
    Partial Public Class GARVINEXVendorAuditTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists vendors whose EditedDate lies in the inclusive range; a vendor with a NULL
        ''' EditedDate is left out. An empty UserName keeps every editor; any other value must equal
        ''' EditedBy exactly.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT v.ID, v.Name, v.City, v.State, v.Contact, v.ContactPhone1, v.EditedBy, v.EditedDate, v.EnteredBy, v.EnteredDate" & vbCrLf &
                "FROM Vendor v" & vbCrLf &
                "WHERE v.EditedDate >= @StartDate AND v.EditedDate <= @EndDate AND (@UserName = '' OR v.EditedBy = @UserName)" & vbCrLf &
                "ORDER BY v.Name", "StartDate", "EndDate", "UserName")
        End Sub
        Public Function Fill(dataTable As dsGARVINEXVendorAuditReport.GARVINEXVendorAuditDataTableDataTable, StartDate As Object, EndDate As Object, UserName As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, UserName)
        End Function
    End Class
End Namespace

Namespace dsInvoiceDetailReportTableAdapters
    Partial Public Class InvoiceDetailTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns one row per invoice line in the inclusive InvoiceDate range. An invoice without
        ''' lines is dropped by the INNER JOIN, while a missing customer only leaves Name NULL. The
        ''' invoice Total repeats on each of its lines: three lines on an invoice totalling 300 give
        ''' three rows that each show 300, so summing Total over the rows would give 900. Rows are
        ''' ordered by date, invoice, then line Row.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT i.ID AS InvoiceID, i.InvoiceDate, i.ContractID, c.Name, it.Description, it.Qty, it.PriceEach, it.PriceExt, i.Total" & vbCrLf &
                "FROM Invoice i INNER JOIN InvoiceItems it ON it.InvoiceID = i.ID LEFT JOIN Customer c ON c.ID = i.CustomerID" & vbCrLf &
                "WHERE i.InvoiceDate >= @StartDate AND i.InvoiceDate <= @EndDate" & vbCrLf &
                "ORDER BY i.InvoiceDate, i.ID, it.Row", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsInvoiceDetailReport.InvoiceDetailDataTableDataTable, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsLiveMVRListingTableAdapters
    Partial Public Class LiveMVRTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists drivers flagged LiveMVR and not terminated in active contracts, with NULL flags
        ''' read as 0. DriverName joins the parts as last name, comma, first name, and is NULL when
        ''' either part is NULL.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, d.ID AS DriverID, d.LastName + ', ' + d.FirstName AS DriverName, d.DLNumber, d.DLState" & vbCrLf &
                "FROM Driver d INNER JOIN ServiceContract sc ON sc.ID = d.ContractID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.Status = 'Active' AND ISNULL(d.LiveMVR, 0) = 1 AND ISNULL(d.Terminated, 0) = 0" & vbCrLf &
                "ORDER BY c.Name, d.LastName, d.FirstName")
        End Sub
        Public Function Fill(dataTable As dsLiveMVRListing.LiveMVRDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

Namespace dsMaintenanceSchedulesReportTableAdapters
    Partial Public Class MaintenanceSchedulesTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists one contract's schedules whose isActive flag is 1, with NULL counting as inactive,
        ''' ordered by label.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT m.*, c.Name AS ClientName FROM MaintenanceSchedules m INNER JOIN ServiceContract sc ON sc.ID = m.contractId INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE m.contractId = @ContractID AND ISNULL(m.isActive, 0) = 1" & vbCrLf &
                "ORDER BY m.label", "ContractID")
        End Sub
        Public Function Fill(dataTable As dsMaintenanceSchedulesReport.MaintenanceSchedulesDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsMvrReportTableAdapters
    Partial Public Class IncidentPointsTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Aggregates without GROUP BY, so exactly one row comes back even for a report with no
        ''' incidents, giving 0, 0 and 0. The inner ISNULL counts NULL points as 0, and the outer
        ''' one covers the empty case where SUM itself is NULL. For example, incidents with
        ''' StatePoints 2, NULL and 3 give StatePoints 5 and Incidents 3.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT ISNULL(SUM(ISNULL(StatePoints, 0)), 0) AS StatePoints, ISNULL(SUM(ISNULL(RiskPoints, 0)), 0) AS RiskPoints, COUNT(*) AS Incidents" & vbCrLf &
                "FROM SuperVision_Incident WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function Fill(dataTable As dsMvrReport.IncidentPointsDataTableDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class MvrReportTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns one report by id. When the contract or customer is missing, the LEFT JOINs leave
        ''' c.Name NULL and CustomerName falls back to the report's own ClientName column.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT r.*, ISNULL(c.Name, r.ClientName) AS CustomerName" & vbCrLf &
                "FROM SuperVision_MVRReport r LEFT JOIN ServiceContract sc ON sc.ID = r.contractId LEFT JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE r.id = @id", "id")
        End Sub
        Public Function FillById(dataTable As dsMvrReport.MvrReportDataTable, id As Object) As Integer
            Return FillTable(dataTable, id)
        End Function
    End Class
    Partial Public Class SuperVision_AdditionalAlertAttributeTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Attributes carry no report filter of their own: they are kept when their alertId matches
        ''' an alert whose reportId is the given one.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT aa.* FROM SuperVision_AdditionalAlertAttribute aa INNER JOIN SuperVision_AdditionalAlert a ON a.AlertId = aa.alertId WHERE a.reportId = @reportId", "reportId")
        End Sub
        ''' <summary>
        ''' The SuperVision adapters below expose FillByReportId, and MvrReportTableAdapter exposes
        ''' FillById, instead of Fill; each forwards its one key to FillTable.
        ''' </summary>
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_AdditionalAlertAttributeDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_AdditionalAlertTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns every alert stored with this reportId; the attribute adapter above reaches its
        ''' rows through these same alerts.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_AdditionalAlert WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_AdditionalAlertDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_ClassTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns every class stored with this reportId; the endorsement and restriction adapters
        ''' reach their rows through these classes.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_Class WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_ClassDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_EndorsementTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Matches endorsements through their class's reportId, so an endorsement whose classId has
        ''' no class row is not returned.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT e.* FROM SuperVision_Endorsement e INNER JOIN SuperVision_Class c ON c.id = e.classId WHERE c.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_EndorsementDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_IncidentAttributeTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Matches incident attributes through the parent incident's reportId, covering the same
        ''' incidents the incident adapter returns.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT ia.* FROM SuperVision_IncidentAttribute ia INNER JOIN SuperVision_Incident i ON i.ID = ia.incidentId WHERE i.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_IncidentAttributeDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_IncidentTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns every incident stored with this reportId; IncidentPointsTableAdapter aggregates
        ''' over this same set.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_Incident WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_IncidentDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_LicenseCommentTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns every license comment stored with this reportId, with no joins.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_LicenseComment WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_LicenseCommentDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_MedicalCertificateTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns every medical certificate stored with this reportId, with no joins.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_MedicalCertificate WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_MedicalCertificateDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_RestrictionTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Matches restrictions through their class's reportId, like endorsements, so a restriction
        ''' without a class row is skipped.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT r.* FROM SuperVision_Restriction r INNER JOIN SuperVision_Class c ON c.id = r.classId WHERE c.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_RestrictionDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
End Namespace

Namespace dsNewClientChecklistReportTableAdapters
    Partial Public Class NewClientChecklistTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists every contract of any status whose ContractDate falls in the inclusive range,
        ''' oldest first. Each row has all ServiceContract columns plus the customer name and DOT
        ''' number.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.*, c.Name, c.DOTNumber FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.ContractDate >= @StartDate AND sc.ContractDate <= @EndDate" & vbCrLf &
                "ORDER BY sc.ContractDate", "StartDate", "EndDate")
        End Sub
        Public Function Fill(dataTable As dsNewClientChecklistReport.NewClientChecklistDataTableDataTable, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsPartnerAgreementReportTableAdapters
    Partial Public Class PartnerAgreementTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Lists contracts tied to a partner agreement, with PartnerID 0 meaning every partner. A
        ''' contract with no matching PartnerAgreementID never appears because of the INNER JOIN.
        ''' Rows are grouped by partner name, then customer name.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT p.ID AS PartnerID, p.Name AS PartnerName, p.DiscPercent, sc.ID AS ContractID, c.Name, sc.Status, sc.BillAmount" & vbCrLf &
                "FROM PartnerAgreement p INNER JOIN ServiceContract sc ON sc.PartnerAgreementID = p.ID INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE (@PartnerID = 0 OR p.ID = @PartnerID)" & vbCrLf &
                "ORDER BY p.Name, c.Name", "PartnerID")
        End Sub
        Public Function Fill(dataTable As dsPartnerAgreementReport.PartnerAgreementDataTableDataTable, PartnerID As Object) As Integer
            Return FillTable(dataTable, PartnerID)
        End Function
    End Class
End Namespace

Namespace dsProspectContactDetailReportTableAdapters
    Partial Public Class ProspectContactDetailTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns one prospect contact with its prospect's details. Employee and contact type are
        ''' LEFT JOINed, so missing ones give NULL names; EmployeeName is also NULL when either name
        ''' part is NULL.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT p.Name, p.Address1, p.City, p.State, p.Zip, p.Phone1, p.Email, p.PrimaryContact, pc.ID, pc.StartTime, pc.EndTime, pc.ShortDescription, pc.Description, pc.Location, pc.Status," & vbCrLf &
                "e.FirstName + ' ' + e.LastName AS EmployeeName, ct.Name AS ContactTypeName" & vbCrLf &
                "FROM ProspectContact pc INNER JOIN Prospect p ON p.ID = pc.ProspectID LEFT JOIN Employee e ON e.ID = pc.EmployeeID LEFT JOIN CustomerContactType ct ON ct.ID = pc.ContactTypeID" & vbCrLf &
                "WHERE pc.ID = @ContactID", "ContactID")
        End Sub
        Public Function Fill(dataTable As dsProspectContactDetailReport.ProspectContactDetailDataTableDataTable, ContactID As Object) As Integer
            Return FillTable(dataTable, ContactID)
        End Function
    End Class
End Namespace

Namespace dsSPHRecordTableAdapters
    Partial Public Class SPHRecordTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Returns one employment-history record with driver and client details. Staff is not a
        ''' filter; it is echoed back as a column in the row. The Driver join is INNER, so a history
        ''' row whose driver is missing returns nothing, while the contract and customer LEFT JOINs
        ''' only leave ClientName NULL.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT h.*, d.LastName + ', ' + d.FirstName AS DriverName, d.DLNumber, d.DLState, d.DOB, c.Name AS ClientName, @Staff AS Staff" & vbCrLf &
                "FROM DriverEmploymentHistory h INNER JOIN Driver d ON d.ID = h.DriverID LEFT JOIN ServiceContract sc ON sc.ID = d.ContractID LEFT JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE h.ID = @EmpID", "Staff", "EmpID")
        End Sub
        Public Function Fill(dataTable As dsSPHRecord.SPHRecordDataTableDataTable, Staff As Object, EmpID As Object) As Integer
            Return FillTable(dataTable, Staff, EmpID)
        End Function
    End Class
End Namespace

Namespace dsSPHRequestReportTableAdapters
    Partial Public Class SPHRequestTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Has the same shape as the record adapter but is keyed on PrevEmpID, adds the client's
        ''' address columns, and has no Staff value.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT h.*, d.LastName + ', ' + d.FirstName AS DriverName, d.DLNumber, d.DLState, d.DOB, c.Name AS ClientName, c.Address1 AS ClientAddress1, c.City AS ClientCity, c.State AS ClientState, c.Zip AS ClientZip" & vbCrLf &
                "FROM DriverEmploymentHistory h INNER JOIN Driver d ON d.ID = h.DriverID LEFT JOIN ServiceContract sc ON sc.ID = d.ContractID LEFT JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE h.ID = @PrevEmpID", "PrevEmpID")
        End Sub
        Public Function Fill(dataTable As dsSPHRequestReport.SPHRequestDataTableDataTable, PrevEmpID As Object) As Integer
            Return FillTable(dataTable, PrevEmpID)
        End Function
    End Class
End Namespace

Namespace dsSalesLeadServiceItemsTableAdapters
    Partial Public Class ContractServiceItemsDataTableTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Pairs every service item with the one prospect chosen by ProspectID through a CROSS
        ''' JOIN, so each row carries ProspectName. With N service items the result has N rows; if
        ''' no prospect has that ID, it is empty.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT si.ID, si.Name, si.InternalCode, p.Name AS ProspectName" & vbCrLf &
                "FROM Prospect p CROSS JOIN ContractServiceItems si" & vbCrLf &
                "WHERE p.ID = @ProspectID" & vbCrLf &
                "ORDER BY si.Name", "ProspectID")
        End Sub
        Public Function FillByProspectID(dataTable As dsSalesLeadServiceItems.ContractServiceItemsDataTableDataTable, ProspectID As Object) As Integer
            Return FillTable(dataTable, ProspectID)
        End Function
    End Class
End Namespace

Namespace dsTier1CustomerReportTableAdapters
    Partial Public Class Tier1CustomerTableAdapter
        Inherits ReportTableAdapter
        ''' <summary>
        ''' Takes no parameters and lists active contracts with the highest BillAmount first,
        ''' breaking ties by customer name. A NULL BillAmount sorts as lowest in SQL Server, so
        ''' those contracts come last in this descending order.
        ''' </summary>
        Public Sub New()
            MyBase.New("SELECT sc.ID AS ContractID, c.Name, c.City, c.State, sc.BillAmount, sc.ContractDate" & vbCrLf &
                "FROM ServiceContract sc INNER JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE sc.Status = 'Active'" & vbCrLf &
                "ORDER BY sc.BillAmount DESC, c.Name")
        End Sub
        Public Function Fill(dataTable As dsTier1CustomerReport.Tier1CustomerDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace
