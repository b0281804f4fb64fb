' Loads, saves, copies and moves a driver of a service contract, and opens issues for compliance
' dates that are due. New(id) reads the row through the Record base, then the driver's profile ids
' and its client's hazmat, tanker and passenger flags. Save, CopyToContract and Move each do their
' database work in one transaction and raise a DataEventing event only after the commit.
' CheckIssues compares each compliance date with the alert settings and inserts the issues that
' are due. UpdateEncryptedData and CheckIssues look the driver up by id, so they need a saved row.
Imports System.Data.SqlClient

''' <summary>
''' A driver of a contract (Driver). Its drug-pool profiles are in DriverProfileMap; SSN and DL number are
''' also kept encrypted (SSNCrypt, DLNumberCrypt). Save, CopyToContract and Move raise the DataEventing events.
''' </summary>
Public Class Driver
    Inherits Record

    ''' <summary>
    ''' The events are Shared, so one handler hears about every driver; Creation and Update carry
    ''' the contract the driver belongs to after the change.
    ''' </summary>
    Public Class DataEventing
        Public Shared Event Creation(id As Integer, name As String, contractId As Integer)
        Public Shared Event Deletion(id As Integer)
        Public Shared Event Update(id As Integer, name As String, contractId As Integer)

        Friend Shared Sub RaiseCreation(id As Integer, name As String, contractId As Integer)
            RaiseEvent Creation(id, name, contractId)
        End Sub
        Friend Shared Sub RaiseDeletion(id As Integer)
            RaiseEvent Deletion(id)
        End Sub
        Friend Shared Sub RaiseUpdate(id As Integer, name As String, contractId As Integer)
            RaiseEvent Update(id, name, contractId)
        End Sub
    End Class

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "Driver"
        End Get
    End Property

    Public Property contractID As Integer
    Public Property firstName As String = ""
    Public Property middleName As String = ""
    Public Property lastName As String = ""
    Public Property suffix As String = ""
    Public Property address1 As String = ""
    Public Property address2 As String = ""
    Public Property city As String = ""
    Public Property state As String = ""
    Public Property zip As String = ""
    Public Property phone1 As String = ""
    Public Property phone2 As String = ""
    Public Property email As String = ""
    Public Property dob As Date = DateExtensions.NullDate
    Public Property ssn As String = ""
    Public Property dlNumber As String = ""
    Public Property dlState As String = ""
    Public Property dlClass As String = ""
    Public Property dlExpire As Date = DateExtensions.NullDate
    Public Property hireDate As Date = DateExtensions.NullDate
    Public Property terminated As Boolean
    Public Property termDate As Date = DateExtensions.NullDate
    Public Property preQual As Boolean
    Public Property dpqDACHStatus As String = ""
    ''' <summary>Hazmat, tanker and passenger endorsements.</summary>
    Public Property h As Boolean
    Public Property n As Boolean
    Public Property p As Boolean
    Public Property FollowUpTestingProgram As Boolean
    <Column("driveraccountid")>
    Public Property DriverPortalAccountID As Integer
    <Column>
    Public Property profileIds As New List(Of Integer)

    ''' <summary>
    ''' These flags are filled only by New(id), from the client of the driver's contract. A driver
    ''' made with New(), or one whose contract isn't found, keeps False for all three.
    ''' </summary>
    Private _clientHazmat, _clientTanker, _clientPassenger As Boolean

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
        ' When Me.id is still 0 after Load, neither the profile ids nor the client flags are read,
        ' and they keep their defaults.
        If Me.id = 0 Then Return
        profileIds = LoadIds("SELECT profileId FROM DriverProfileMap WHERE driverId=@id", id)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Joins the driver's contract to its client; with no matching contract the reader
            ' returns no row and the flags stay False.
            Using command As New SqlCommand("SELECT C.HASMAT, C.Tanker, C.PassengerCarrier FROM ServiceContract SC JOIN Customer C ON SC.CustomerID=C.ID WHERE SC.ID=@id", connection)
                command.Parameters.AddWithValue("id", contractID)
                Using reader = command.ExecuteReader()
                    If reader.Read() Then
                        _clientHazmat = Conversion.ToBoolean(reader(0))
                        _clientTanker = Conversion.ToBoolean(reader(1))
                        _clientPassenger = Conversion.ToBoolean(reader(2))
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>"Last, First".</summary>
    Public ReadOnly Property name As String
        Get
            Return Employee._DisplayName(lastName, firstName)
        End Get
    End Property

    ''' <summary>Whether the driver's client hauls hazmat / runs tankers / carries passengers (the endorsement it then needs).</summary>
    Public ReadOnly Property clientHazmat As Boolean
        Get
            Return _clientHazmat
        End Get
    End Property

    Public ReadOnly Property clientTanker As Boolean
        Get
            Return _clientTanker
        End Get
    End Property

    Public ReadOnly Property clientPassenger As Boolean
        Get
            Return _clientPassenger
        End Get
    End Property

    Public Sub Save(by As String, byId As Integer)
        Dim isNew As Boolean
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                ' SaveRecord runs first, so a new driver has its id before the profile map and the
                ' encrypted columns are written against it. All three commit together or not at
                ' all.
                isNew = SaveRecord(by, connection, transaction)
                SaveIds("DriverProfileMap", "driverId", "profileId", id, profileIds, connection, transaction)
                _UpdateEncryptedData(connection, transaction)
                transaction.Commit()
            End Using
        End Using
        ' The event is raised after the commit, so a failure above throws before any listener
        ' hears of the save.
        If isNew Then DataEventing.RaiseCreation(id, name, contractID) Else DataEventing.RaiseUpdate(id, name, contractID)
    End Sub

    ''' <summary>Writes the encrypted SSN and DL number from the plain ones.</summary>
    Public Sub UpdateEncryptedData()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Without a transaction the update runs on its own connection. Save passes its
            ' transaction instead, so the encrypted copies commit together with the row.
            _UpdateEncryptedData(connection, Nothing)
        End Using
    End Sub

    Private Sub _UpdateEncryptedData(connection As SqlConnection, transaction As SqlTransaction)
        ' Both encrypted columns are rebuilt from the current ssn and dlNumber with the configured
        ' key, so they match those values as they are at the time of the call.
        UpdateColumns("Driver", id, New Dictionary(Of String, Object) From {
            {"SSNCrypt", StringExtensions.passwordEncrypt(ssn, Database.EncryptionKey)},
            {"DLNumberCrypt", StringExtensions.passwordEncrypt(dlNumber, Database.EncryptionKey)}}, connection, transaction)
    End Sub

    ''' <summary>A message when a pre-qualification driver has no drug test on file yet (the pre-employment test is billable); "" otherwise.</summary>
    Public ReadOnly Property billableDrugTest As String
        Get
            ' The answer is read from the database on every access. An unsaved driver, or one not
            ' in pre-qualification, gives "" at once; otherwise a single DrugAlcoholTest row is
            ' enough to clear the message.
            If id = 0 OrElse Not preQual Then Return ""
            If LoadIds("SELECT ID FROM DrugAlcoholTest WHERE DriverID=@id", id).Count > 0 Then Return ""
            Return "No drug test is on file for " & name & ". The pre-employment drug test for this pre-qualification driver is billable."
        End Get
    End Property

    ''' <summary>Whether another driver of the same contract has the same DL number, or the same name and date of birth.</summary>
    Public Function IsDuplicateForContract() As Boolean
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' ID<>@id keeps the driver from matching itself. An empty stored DL number never
            ' matches, so drivers without DL numbers are compared only on last name, first name
            ' and date of birth.
            Using command As New SqlCommand("SELECT COUNT(*) FROM Driver WHERE ContractID=@contractId AND ID<>@id AND ((ISNULL(DLNumber,'')<>'' AND DLNumber=@dlNumber) OR (LastName=@lastName AND FirstName=@firstName AND DOB=@dob))", connection)
                command.Parameters.AddWithValue("contractId", contractID)
                command.Parameters.AddWithValue("id", id)
                command.Parameters.AddWithValue("dlNumber", If(dlNumber, ""))
                command.Parameters.AddWithValue("lastName", If(lastName, ""))
                command.Parameters.AddWithValue("firstName", If(firstName, ""))
                command.Parameters.AddWithValue("dob", ToDb(dob))
                Return Conversion.ToInteger(command.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>Copies the driver's row (every column) and profiles into another contract; returns the new driver's id.</summary>
    Public Function CopyToContract(contractId As Integer, by As String, byId As Integer) As Integer
        Dim newId As Integer
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                ' Takes every column of the Driver table except the id, contract and audit
                ' columns, so a column added to the table is copied too. The brackets let names
                ' that are keywords or contain spaces work in the statement.
                Dim columns = Record.Columns(connection, "Driver", transaction).
                    Where(Function(c) Not {"ID", "ContractID", "EnteredBy", "EnteredDate", "EditedBy", "EditedDate"}.Contains(c, StringComparer.OrdinalIgnoreCase)).
                    Select(Function(c) "[" & c & "]").ToList()
                ' INSERT ... SELECT copies the stored row, not this object's properties, so
                ' unsaved edits are not carried over. The new row gets the target contract and
                ' fresh audit values, and SCOPE_IDENTITY returns its id.
                Using command As New SqlCommand("INSERT INTO Driver (ContractID, EnteredBy, EnteredDate, EditedBy, EditedDate, " & String.Join(", ", columns) & ") " &
                    "SELECT @contractId, @by, GETDATE(), @by, GETDATE(), " & String.Join(", ", columns) & " FROM Driver WHERE ID=@id; SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", connection, transaction)
                    command.Parameters.AddWithValue("contractId", contractId)
                    command.Parameters.AddWithValue("by", If(by, ""))
                    command.Parameters.AddWithValue("id", id)
                    newId = CInt(Conversion.ToDouble(command.ExecuteScalar()))
                End Using
                ' Unlike the row, the profile ids come from this object; they are written for the
                ' new driver in the same transaction.
                SaveIds("DriverProfileMap", "driverId", "profileId", newId, profileIds, connection, transaction)
                transaction.Commit()
            End Using
        End Using
        ' Reported as a creation under the target contract, with this driver's name.
        DataEventing.RaiseCreation(newId, name, contractId)
        Return newId
    End Function

    Private Shared ReadOnly _movedTables As String() = {"DrugAlcoholTest", "Training", "Accident", "RoadsideInspection"}

    ''' <summary>
    ''' Moves the driver and its tests, trainings, accidents, inspections and issues to another contract. With sendEmail,
    ''' the reassigned-driver e-mail is queued to both contracts' driver e-mail addresses and the company.
    ''' </summary>
    Public Shared Sub Move(driverId As Integer, toContractId As Integer, by As String, sendEmail As Boolean)
        ' The driver is loaded before the update, so the old contract id and the name are still
        ' known for the e-mails and the event.
        Dim driver As New Driver(driverId)
        Dim fromContractId = driver.contractID
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                UpdateColumns("Driver", driverId, New Dictionary(Of String, Object) From {{"ContractID", toContractId}, {"EditedBy", by}, {"EditedDate", Date.Now}}, connection, transaction)
                For Each table In _movedTables
                    ' A listed table without a DriverID column is skipped, so the UPDATE never
                    ' names a column that isn't there.
                    If Not Record.Columns(connection, table, transaction).Contains("DriverID") Then Continue For
                    Using command As New SqlCommand("UPDATE " & table & " SET ContractID=@to WHERE DriverID=@id", connection, transaction)
                        command.Parameters.AddWithValue("to", toContractId)
                        command.Parameters.AddWithValue("id", driverId)
                        command.ExecuteNonQuery()
                    End Using
                Next
                ' Issues refer to a driver by category and ItemID, with the id passed as text;
                ' their contract moves along with the driver.
                Using command As New SqlCommand("UPDATE Issues SET ContractID=@to WHERE Category='Driver' AND ItemID=@id", connection, transaction)
                    command.Parameters.AddWithValue("to", toContractId)
                    command.Parameters.AddWithValue("id", driverId.ToString())
                    command.ExecuteNonQuery()
                End Using
                ' The e-mails are queued inside the transaction, so they are stored only if the
                ' move commits.
                If sendEmail Then _QueueMoveEmails(driver, fromContractId, toContractId, connection, transaction)
                transaction.Commit()
            End Using
        End Using
        DataEventing.RaiseUpdate(driverId, driver.name, toContractId)
    End Sub

    Private Shared Sub _QueueMoveEmails(driver As Driver, fromContractId As Integer, toContractId As Integer, connection As SqlConnection, transaction As SqlTransaction)
        Dim settings = CompanySettings.LoadCached()
        Dim recipients As New List(Of String)
        Dim names As New Dictionary(Of Integer, String)
        ' One query reads both contracts. When from and to are the same contract only one row
        ' comes back, so that address is listed once; a contract without a client gives an empty
        ' name.
        Using command As New SqlCommand("SELECT SC.ID, ISNULL(SC.EmailDriver,''), ISNULL(C.Name,'') FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID=C.ID WHERE SC.ID IN (@from, @to)", connection, transaction)
            command.Parameters.AddWithValue("from", fromContractId)
            command.Parameters.AddWithValue("to", toContractId)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    names(Conversion.ToInteger(reader(0))) = Conversion.ToString(reader(2))
                    recipients.Add(Conversion.ToString(reader(1)))
                End While
            End Using
        End Using
        ' The company address is added last. Blank addresses are dropped in the loop below, so a
        ' contract without a driver e-mail gets nothing.
        recipients.Add(settings.email)
        ' Each placeholder is replaced with the old client's name, the new client's name or the
        ' driver's name. A contract that wasn't read gives an empty name, so for example
        ' #OLD_CUSTOMERNAME# becomes "".
        Dim body = If(settings.emailReassignedDriverBody, "").
            Replace("#OLD_CUSTOMERNAME#", If(names.ContainsKey(fromContractId), names(fromContractId), "")).
            Replace("#NEW_CUSTOMERNAME#", If(names.ContainsKey(toContractId), names(toContractId), "")).
            Replace("#DRIVERNAME#", driver.name)
        ' One e-mail is queued per non-blank recipient; nothing removes repeated addresses.
        For Each recipient In recipients.Where(Function(r) Not String.IsNullOrWhiteSpace(r))
            Dim email As New AutomationServer_EmailsSent With {
                .EmailFromId = settings.emailReassignedDriverFromId, .EmailTo = recipient,
                .EmailSubject = settings.emailReassignedDriverSubject, .EmailBody = body, .isHTML = settings.emailReassignedDriverisHTML}
            email.Create(connection, transaction)
        Next
    End Sub

    ''' <summary>id -> "Last, First" of the contract's drivers that are not terminated.</summary>
    Public Shared Function ListForContract(contractId As Integer) As OrderedDictionary(Of Integer, String)
        ' With ISNULL, a driver whose Terminated flag is NULL counts as active. The text is built
        ' in SQL, so a missing first name still yields "Last, ".
        Return ListQuery("SELECT ID, ISNULL(LastName,'') + ', ' + ISNULL(FirstName,'') FROM Driver WHERE ContractID=@id AND ISNULL(Terminated,0)=0 ORDER BY LastName, FirstName", New SqlParameter("id", contractId))
    End Function

    ''' <summary>id -> "Last, First" of the contract's active drivers that have a driver portal account (they can take online training).</summary>
    Public Shared Function ListForLMS(contractId As Integer) As OrderedDictionary(Of Integer, String)
        ' A driveraccountid that is NULL or 0 means no portal account, so that driver is left out.
        Return ListQuery("SELECT ID, ISNULL(LastName,'') + ', ' + ISNULL(FirstName,'') FROM Driver WHERE ContractID=@id AND ISNULL(Terminated,0)=0 AND ISNULL(driveraccountid,0)<>0 ORDER BY LastName, FirstName", New SqlParameter("id", contractId))
    End Function

    ''' <summary>
    ''' Pairs of a Driver column name and its alert Item text. The Item text also matches open
    ''' issues through AUTO_Item and begins each issue's description.
    ''' </summary>
    Private Shared ReadOnly _issueDates As String(,) = {
        {"DLExpire", "DL Expire"}, {"AnnualDashExpire", "Annual DACH Expire"}, {"MCExpire", "MC Expire"},
        {"MCMVRExpire", "MC MVR Expire"}, {"MVRExpire", "MVR Expire"}, {"COVExpire", "Annual Review of Driving Record Expires"}}

    ''' <summary>
    ''' Opens an issue for each of the driver's dates that is due within its alert's days to create issues in advance (the contract's
    ''' AutomationServer_Alert2 row, else the default with ContractID 0, when it creates issues) and has no open issue yet.
    ''' </summary>
    Public Sub CheckIssues()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            For i = 0 To _issueDates.GetLength(0) - 1
                Dim column = _issueDates(i, 0), item = _issueDates(i, 1)
                ' For one date column, this reads the driver's date, the contract's alert settings
                ' with each NULL filled from the default alert (ContractID 0), and the number of
                ' this driver's open or non-resolvable issues for the same item. The ON 1=1 joins
                ' keep the driver row even when an alert row is missing.
                Using command As New SqlCommand(
                    "SELECT D." & column & ", ISNULL(A.CreateIssueDaysInAdvance, Def.CreateIssueDaysInAdvance), ISNULL(A.CreateIssue, Def.CreateIssue), ISNULL(A.IssuePriority, Def.IssuePriority), " &
                    "(SELECT COUNT(*) FROM Issues WHERE Category='Driver' AND ItemID=@idText AND AUTO_Item=@item AND (Status='Open' OR Status='Non-Resolvable')) " &
                    "FROM Driver D LEFT JOIN (SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0 AND Category='Driver' AND Item=@item) Def ON 1=1 " &
                    "LEFT JOIN (SELECT * FROM AutomationServer_Alert2 WHERE ContractID=@contractId AND Category='Driver' AND Item=@item) A ON 1=1 WHERE D.ID=@id", connection)
                    command.Parameters.AddWithValue("id", id)
                    command.Parameters.AddWithValue("idText", id.ToString())
                    command.Parameters.AddWithValue("item", item)
                    command.Parameters.AddWithValue("contractId", contractID)
                    Dim dueDate As Date, create As Boolean, priority As String
                    Using reader = command.ExecuteReader()
                        ' A missing driver row ends the whole check, not just this date.
                        If Not reader.Read() Then Return
                        dueDate = Conversion.ToDate(reader(0))
                        ' Example: with 30 days in advance, a date 20 days away, or one already
                        ' past, creates an issue, while a date 45 days away does not. A NullDate,
                        ' a disabled or missing alert, or an existing open issue blocks the issue.
                        create = Conversion.ToBoolean(reader(2)) AndAlso Conversion.ToInteger(reader(4)) = 0 AndAlso
                            dueDate < DateExtensions.NullDate AndAlso dueDate <= Date.Today.AddDays(Conversion.ToInteger(reader(1)))
                        ' A NULL priority reads as "", which the insert turns into Medium.
                        priority = If(Conversion.ToString(reader(3)), "")
                    End Using
                    If Not create Then Continue For
                    ' The issue gets today's date, the due date in both DueDate and Auto_Date, and
                    ' the item in AUTO_Item. The count above matches AUTO_Item on the next run, so
                    ' the same date isn't reported again while its issue is open.
                    Using insert As New SqlCommand("INSERT INTO Issues (ContractID, Category, ItemID, ItemDesc, IssueDate, DueDate, Description, Status, Priority, EnteredBy, EnteredDate, EditedBy, EditedDate, AUTO_Item, Auto_Date) " &
                        "VALUES (@contractId, 'Driver', @idText, @desc, CONVERT(DATE, GETDATE()), @due, @text, 'Open', @priority, 'AUTO SERVER', GETDATE(), 'AUTO SERVER NEW', GETDATE(), @item, @due)", connection)
                        insert.Parameters.AddWithValue("contractId", contractID)
                        insert.Parameters.AddWithValue("idText", id.ToString())
                        insert.Parameters.AddWithValue("desc", "Driver: " & name)
                        insert.Parameters.AddWithValue("due", dueDate)
                        ' The description reads, for example, "MVR Expire: " followed by the due
                        ' date as MM/dd/yyyy.
                        insert.Parameters.AddWithValue("text", item & ": " & dueDate.ToString("MM/dd/yyyy"))
                        insert.Parameters.AddWithValue("priority", If(priority = "", "Medium", priority))
                        insert.Parameters.AddWithValue("item", item)
                        insert.ExecuteNonQuery()
                    End Using
                End Using
            Next
        End Using
    End Sub
End Class
