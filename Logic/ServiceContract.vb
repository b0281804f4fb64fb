' Holds one service contract row plus the rows of its mapping tables, loads them all in the id
' constructor, and writes them back together. Save opens one connection and one transaction and
' passes them to the record, specialist, agency, service-item and checklist writers, then commits.
' Delete clears the map rows and then the record in the same way. Each of them raises the matching
' shared DataEventing event only after the commit, naming the contract "customer - id". The
' customer and the new-contract checklist are loaded on first read, and HasChildren queries on
' every read. The shared List functions build id-to-name dictionaries from one SQL stem.
Imports System.Data.SqlClient

''' <summary>
''' A client's service contract (ServiceContract) with its customer, its service items (ContractServiceMap),
''' contract specialists (ServiceContractSpecialist), assigned employment agencies (ContractAgencyMap) and the
''' new-client setup checklist. Contracts are listed as "customer name - id".
''' </summary>
Public Class ServiceContract
    Inherits Record

    ''' <summary>
    ''' The events are Shared, so a subscriber hears about every contract's changes without holding
    ''' an instance. ServiceContract raises them only after its transaction has committed.
    ''' </summary>
    Public Class DataEventing
        Public Shared Event Creation(id As Integer, name As String, isActive As Boolean)
        Public Shared Event Deletion(id As Integer)
        Public Shared Event Update(id As Integer, name As String, isActive As Boolean)

        ''' <summary>
        ''' These are Friend, so only code in this assembly can raise the events; with no
        ''' subscriber, RaiseEvent does nothing.
        ''' </summary>
        Friend Shared Sub RaiseCreation(id As Integer, name As String, isActive As Boolean)
            RaiseEvent Creation(id, name, isActive)
        End Sub
        Friend Shared Sub RaiseDeletion(id As Integer)
            RaiseEvent Deletion(id)
        End Sub
        Friend Shared Sub RaiseUpdate(id As Integer, name As String, isActive As Boolean)
            RaiseEvent Update(id, name, isActive)
        End Sub
    End Class

    ''' <summary>One service item of the contract: the item's id, whether it is checked, and who changed it when.</summary>
    Public Class ServiceItemData
        ''' <summary>
        ''' This holds the service item's id, copied from the ServiceItemID column by LoadItems, not
        ''' the map row's own ID.
        ''' </summary>
        Public Property id As Integer
        Public Property Checked As Boolean
        Public Property EditedBy As String = ""
        ''' <summary>
        ''' Kept as text: LoadItems formats the stored date with Conversion.ToString, and SaveItems
        ''' parses it back with Conversion.ToDate.
        ''' </summary>
        Public Property EditedDate As String = ""
    End Class

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "ServiceContract"
        End Get
    End Property

    ''' <summary>
    ''' Key of the Customer row; the customer property reloads whenever this value changes.
    ''' </summary>
    Public Property customerID As Integer
    ''' <summary>
    ''' New contracts start as "Active"; isActive compares this value without regard to case.
    ''' </summary>
    Public Property status As String = "Active"
    Public Property billTo As String = ""
    Public Property address1 As String = ""
    Public Property address2 As String = ""
    Public Property city As String = ""
    Public Property state As String = ""
    Public Property zip As String = ""
    Public Property phone1 As String = ""
    Public Property phone2 As String = ""
    Public Property fax As String = ""
    Public Property email As String = ""
    Public Property contact As String = ""
    Public Property secondaryContact As String = ""
    Public Property primaryContactAddress As String = ""
    Public Property primaryContactCity As String = ""
    Public Property primaryContactState As String = ""
    Public Property primaryContactZip As String = ""
    ''' <summary>
    ''' Stays DateExtensions.NullDate until a date is loaded or set, as do the other Date fields
    ''' here.
    ''' </summary>
    Public Property contractDate As Date = DateExtensions.NullDate
    Public Property contractEndDate As Date = DateExtensions.NullDate
    Public Property contractEndReason As String = ""
    Public Property contractEndReasonID As Integer
    Public Property billPeriodID As Integer
    Public Property billAmount As Double
    Public Property billToContractID As Integer
    Public Property qbClass As String = ""
    Public Property percentDiscountEarlyPay As Double
    Public Property ProjectedMileage As Double
    Public Property sourceID As Integer
    Public Property referredBy As String = ""
    Public Property soldByID As Integer
    Public Property contractManagerID As Integer
    Public Property contractLoad As Double
    Public Property contractOverNight As Double
    Public Property overnightNeeded As String = ""
    Public Property overnightBillable As String = ""
    Public Property SuperVisionClientId As String = ""
    Public Property GoogleAnalyticsTag As String = ""
    Public Property UsesDPQ As Boolean
    Public Property UsesCBC As Boolean
    Public Property AppIncludePSP As Boolean
    Public Property OnboardingLinkEnabled As Boolean
    Public Property OnboardingLink As String = ""
    Public Property ApplicationSubmissionEmail As String = ""
    Public Property disableEmailNotifications As Boolean
    Public Property disableEmailNotifications24Hour As Boolean
    Public Property disableEmailNotifications24HourTimeStamp As Date = DateExtensions.NullDate
    Public Property enableDirectDriverNotificationEmails As Boolean
    Public Property TabNotification_Accidents As String = ""
    Public Property TabNotification_Billing As String = ""
    Public Property TabNotification_ClientContacts As String = ""
    Public Property TabNotification_ClientInfo As String = ""
    Public Property TabNotification_Drivers As String = ""
    Public Property TabNotification_DrugAlcohol As String = ""
    Public Property TabNotification_Issues As String = ""
    Public Property TabNotification_Notes As String = ""
    Public Property TabNotification_Notifications As String = ""
    Public Property TabNotification_RegistrationDocs As String = ""
    Public Property TabNotification_Reports As String = ""
    Public Property TabNotification_RoadsideInspections As String = ""
    Public Property TabNotification_SafetyScores As String = ""
    Public Property TabNotification_ServiceItems As String = ""
    Public Property TabNotification_Training As String = ""
    Public Property TabNotification_Vehicles As String = ""

    ''' <summary>
    ''' Filled by the id constructor through ServiceContractServiceItems.LoadItems and replaced as a
    ''' whole in ContractServiceMap by Save.
    ''' </summary>
    <Column>
    Public Property serviceItems As New List(Of ServiceItemData)
    ''' <summary>
    ''' EmployeeIDs from ServiceContractSpecialist, the same table GetServiceItemChangesEmailForId
    ''' reads for e-mail addresses.
    ''' </summary>
    <Column>
    Public Property specialistIds As New List(Of Integer)
    ''' <summary>
    ''' agencyIds from ContractAgencyMap, which ServiceContractDriverQualifiedDrivers also writes.
    ''' </summary>
    <Column>
    Public Property assignedAgencyIds As New List(Of Integer)
    ''' <summary>
    ''' Loaded by the id constructor and saved inside Save's transaction; otherwise it is a new,
    ''' unloaded checklist.
    ''' </summary>
    <Column>
    Public Property checklistNewClientSetup As New NewClientSetupCheckList
    ''' <summary>
    ''' Built once, on the first read of checklistNewContractSetup, from the id at that moment.
    ''' </summary>
    Private _checklistNewContractSetup As NewContractSetupCheckList
    ''' <summary>
    ''' Cache for the customer property, checked against customerID on every read.
    ''' </summary>
    Private _customer As Customer

    ''' <summary>
    ''' Leaves every field at its default, for a contract that has not been saved yet.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
        ' An id still at 0 after Load means nothing was loaded, so the map lists stay empty and
        ' the checklist keeps its default.
        If Me.id = 0 Then Return
        specialistIds = LoadIds("SELECT EmployeeID FROM ServiceContractSpecialist WHERE ServiceContractID=@id", id)
        assignedAgencyIds = LoadIds("SELECT agencyId FROM ContractAgencyMap WHERE contractId=@id", id)
        checklistNewClientSetup = New NewClientSetupCheckList(id)
        ' ServiceContractServiceItems has its own ServiceItemData type of the same shape, so each
        ' item is copied field by field; Save copies the items back the other way.
        serviceItems = ServiceContractServiceItems.LoadItems(id).Select(
            Function(item) New ServiceItemData With {.id = item.id, .Checked = item.Checked, .EditedBy = item.EditedBy, .EditedDate = item.EditedDate}).ToList()
    End Sub

    ''' <summary>The contract's client (loaded on first use).</summary>
    Public ReadOnly Property customer As Customer
        Get
            ' Reloads when customerID has changed since the last read, so a reassigned contract
            ' shows its new customer.
            If _customer Is Nothing OrElse _customer.id <> customerID Then _customer = New Customer(customerID)
            Return _customer
        End Get
    End Property

    Public ReadOnly Property checklistNewContractSetup As NewContractSetupCheckList
        Get
            If _checklistNewContractSetup Is Nothing Then _checklistNewContractSetup = New NewContractSetupCheckList(id)
            Return _checklistNewContractSetup
        End Get
    End Property

    ''' <summary>Whether other contracts are children of this one (ServiceContractParentChildMap).</summary>
    Public ReadOnly Property HasChildren As Boolean
        Get
            ' Queries the database on every read; the result is true as soon as one map row names
            ' this contract as ParentID.
            Return LoadIds("SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@id", id).Count > 0
        End Get
    End Property

    Public ReadOnly Property isActive As Boolean
        Get
            ' "active", "ACTIVE" and "Active" all count as active; any other status, including "",
            ' counts as inactive.
            Return String.Equals(status, "Active", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Private Function _Name() As String
        ' Example: a customer named Acme and id 12 give "Acme - 12", the same form ListSql builds
        ' in SQL.
        Return customer.name & " - " & id
    End Function

    ''' <summary>
    ''' The by argument is the editor's name; it goes to SaveRecord and stamps any service item that
    ''' has no editor yet.
    ''' </summary>
    Public Sub Save(by As String)
        Dim isNew As Boolean
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Every write shares this transaction, so a failure in any one of them undoes all of
            ' them, the contract row included.
            Using transaction = connection.BeginTransaction()
                ' Runs before the map writes, which all key on id; its Boolean result picks the
                ' event raised after the commit.
                isNew = SaveRecord(by, connection, transaction)
                SaveIds("ServiceContractSpecialist", "ServiceContractID", "EmployeeID", id, specialistIds, connection, transaction)
                SaveIds("ContractAgencyMap", "contractId", "agencyId", id, assignedAgencyIds, connection, transaction)
                ' Items are copied into ServiceContractServiceItems' own data type; SaveItems
                ' deletes the contract's ContractServiceMap rows and then inserts these.
                ServiceContractServiceItems.SaveItems(id, by, serviceItems.Select(Function(item) New ServiceContractServiceItems.ServiceItemData With {
                    .id = item.id, .Checked = item.Checked, .EditedBy = item.EditedBy, .EditedDate = item.EditedDate}), connection, transaction)
                checklistNewClientSetup.Save(id, connection, transaction)
                ' If this is not reached, disposing the transaction rolls every write back.
                transaction.Commit()
            End Using
        End Using
        ' An exception skips this line, so the event fires only for a committed save; building the
        ' name may load the customer.
        If isNew Then DataEventing.RaiseCreation(id, _Name(), isActive) Else DataEventing.RaiseUpdate(id, _Name(), isActive)
    End Sub

    ''' <summary>
    ''' Removes the dependent rows before DeleteRecord within one transaction, so either all of them
    ''' go or none do.
    ''' </summary>
    Public Sub Delete()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                ' The same SaveIds calls that Save makes, given Nothing in place of a list.
                SaveIds("ServiceContractSpecialist", "ServiceContractID", "EmployeeID", id, Nothing, connection, transaction)
                SaveIds("ContractAgencyMap", "contractId", "agencyId", id, Nothing, connection, transaction)
                ' An empty item list makes SaveItems delete every ContractServiceMap row of the
                ' contract and insert none, so the editor name goes unused.
                ServiceContractServiceItems.SaveItems(id, "", Enumerable.Empty(Of ServiceContractServiceItems.ServiceItemData), connection, transaction)
                DeleteRecord(connection, transaction)
                transaction.Commit()
            End Using
        End Using
        ' Reached only after a successful Commit.
        DataEventing.RaiseDeletion(id)
    End Sub

    ''' <summary>
    ''' The trailing space lets each List function append its WHERE or ORDER BY directly. The LEFT
    ''' JOIN keeps contracts with no customer, and ISNULL lists them as " - 12" instead of NULL.
    ''' </summary>
    Private Const ListSql As String = "SELECT SC.ID, ISNULL(C.Name,'') + ' - ' + CAST(SC.ID AS VARCHAR(20)) FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID=C.ID "

    ''' <summary>id -> "customer - id" of every contract.</summary>
    Public Shared Function ListAll() As OrderedDictionary(Of Integer, String)
        ' Sorted by customer name and then id, so one customer's contracts sit together.
        Return ListQuery(ListSql & "ORDER BY C.Name, SC.ID")
    End Function

    Public Shared Function ListActive() As OrderedDictionary(Of Integer, String)
        ' Matches 'Active' in SQL, where case handling follows the column's collation, while
        ' isActive ignores case.
        Return ListQuery(ListSql & "WHERE SC.Status='Active' ORDER BY C.Name, SC.ID")
    End Function

    ''' <summary>Active contracts of employment agencies.</summary>
    Public Shared Function ListActiveAgencies() As OrderedDictionary(Of Integer, String)
        ' ISNULL counts a NULL IsEmploymentAgency as 0, which leaves those contracts out.
        Return ListQuery(ListSql & "WHERE SC.Status='Active' AND ISNULL(SC.IsEmploymentAgency,0)=1 ORDER BY C.Name, SC.ID")
    End Function

    ''' <summary>Active contracts that don't use the driver pre-qualification (DPQ).</summary>
    Public Shared Function ListActiveNotDPQ() As OrderedDictionary(Of Integer, String)
        ' A NULL UsesDPQ counts as 0, so those contracts are included.
        Return ListQuery(ListSql & "WHERE SC.Status='Active' AND ISNULL(SC.UsesDPQ,0)=0 ORDER BY C.Name, SC.ID")
    End Function

    ''' <summary>Where a change of the contract's service items is announced: its contract specialists' e-mail addresses.</summary>
    Public Shared Function GetServiceItemChangesEmailForId(contractId As Long) As String
        Dim emails As New List(Of String)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Reads the specialists' Employee.Email values and skips NULL and empty ones.
            Using command As New SqlCommand("SELECT E.Email FROM ServiceContractSpecialist S JOIN Employee E ON S.EmployeeID=E.ID WHERE S.ServiceContractID=@id AND ISNULL(E.Email,'')<>''", connection)
                command.Parameters.AddWithValue("id", contractId)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        emails.Add(Conversion.ToString(reader(0)))
                    End While
                End Using
            End Using
        End Using
        ' The addresses are joined with ";", so two addresses give "first;second"; no specialist,
        ' or no usable address, gives "".
        Return String.Join(";", emails)
    End Function
End Class
