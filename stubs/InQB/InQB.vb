' Stands in for the /n software QuickBooks Integrator (nsoftware.InQB): QuickBooks itself, the host program the real components
' talk to, can't be had here. Each component adds, updates, gets and deletes its records in a company file of its own, an XML
' file (QBCompanyFile; by default QuickBooks\company.xml in the user's local application data), and gives each new record a
' RefId (ListID / TxnID) as QuickBooks does. Only the members the suite sets or calls.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Linq

Namespace nsoftware.InQB

    Public Class InQBException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class CreditCardInfo
        Public Property ExpMonth As Integer
    End Class

    ''' <summary>What the three components share: the company file and the record's fields by name.</summary>
    Public MustInherit Class QBObject
        Inherits Component

        Private Shared ReadOnly _lock As New Object
        Protected ReadOnly Fields As New Dictionary(Of String, String)
        Protected ReadOnly Lines As New List(Of Dictionary(Of String, String))

        Public Property About As String = ""
        Public Property QBCompanyFile As String = ""
        Public Property RefId As String = ""

        Protected MustOverride ReadOnly Property Kind As String

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Private Function _File() As String
            If QBCompanyFile <> "" Then Return QBCompanyFile
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "QuickBooks", "company.xml")
        End Function

        Private Function _Open() As XDocument
            Dim file = _File()
            If Not IO.File.Exists(file) Then Return New XDocument(New XElement("QBCompany"))
            Return XDocument.Load(file)
        End Function

        Private Sub _Save(doc As XDocument)
            Dim file = _File()
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            doc.Save(file)
        End Sub

        Private Function _Find(doc As XDocument, id As String) As XElement
            Return doc.Root.Elements(Kind).FirstOrDefault(Function(e) CStr(e.Attribute("RefId")) = id)
        End Function

        Private Function _Element() As XElement
            Dim element As New XElement(Kind, New XAttribute("RefId", RefId),
                Fields.Select(Function(f) New XElement(f.Key, f.Value)),
                Lines.Select(Function(l) New XElement("Line", l.Select(Function(f) New XElement(f.Key, f.Value)))))
            Return element
        End Function

        Private Sub _Fill(element As XElement)
            Fields.Clear()
            Lines.Clear()
            RefId = CStr(element.Attribute("RefId"))
            For Each child In element.Elements()
                If child.Name = "Line" Then
                    Lines.Add(child.Elements().ToDictionary(Function(e) e.Name.LocalName, Function(e) e.Value))
                Else
                    Fields(child.Name.LocalName) = child.Value
                End If
            Next
        End Sub

        ''' <summary>Adds the record to the company; RefId is set to the new record's id.</summary>
        Public Sub Add()
            ' QuickBooks rejects a new list record whose name is already taken and a transaction
            ' whose customer or items don't exist. Add here checks neither and stores whatever the
            ' fields hold.
            SyncLock _lock
                Dim doc = _Open()
                RefId = Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper() & "-" & DateTime.UtcNow.Ticks.ToString().Substring(8)
                ' A record that QuickBooks adds also gets a TimeModified equal to its TimeCreated,
                ' plus an EditSequence; only TimeCreated is written here.
                Fields("TimeCreated") = DateTime.Now.ToString("s")
                doc.Root.Add(_Element())
                _Save(doc)
            End SyncLock
        End Sub

        ''' <summary>Replaces the record RefId names with these values.</summary>
        Public Sub Update()
            ' QuickBooks refuses a change whose EditSequence is not the record's current one. No
            ' sequence is kept or checked here, so each Update simply replaces the stored record.
            SyncLock _lock
                Dim doc = _Open()
                Dim found = _Find(doc, RefId)
                If found Is Nothing Then Throw New InQBException("QuickBooks error 3120: object " & RefId & " specified in the request cannot be found.")
                Fields("TimeCreated") = If(found.Element("TimeCreated")?.Value, "")
                Fields("TimeModified") = DateTime.Now.ToString("s")
                found.ReplaceWith(_Element())
                _Save(doc)
            End SyncLock
        End Sub

        ''' <summary>Loads the record with the given id into the component.</summary>
        Public Sub [Get](id As String)
            SyncLock _lock
                Dim found = _Find(_Open(), id)
                If found Is Nothing Then Throw New InQBException("QuickBooks error 500: object " & id & " was not found.")
                _Fill(found)
            End SyncLock
        End Sub

        ''' <summary>Loads the record whose field has the given value (QuickBooks names are unique per list).</summary>
        Protected Function FindBy(field As String, value As String) As Boolean
            SyncLock _lock
                Dim found = _Open().Root.Elements(Kind).FirstOrDefault(Function(e) String.Equals(e.Element(field)?.Value, value, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then Return False
                _Fill(found)
                Return True
            End SyncLock
        End Function

        ''' <summary>Deletes the record RefId names.</summary>
        Public Sub Delete()
            ' QuickBooks won't delete a customer that transactions still use; here the record is
            ' removed whatever refers to it.
            SyncLock _lock
                Dim doc = _Open()
                Dim found = _Find(doc, RefId)
                If found Is Nothing Then Throw New InQBException("QuickBooks error 3120: object " & RefId & " specified in the request cannot be found.")
                found.Remove()
                _Save(doc)
            End SyncLock
        End Sub

        ''' <summary>Clears the component's values.</summary>
        Public Sub Reset()
            Fields.Clear()
            Lines.Clear()
            RefId = ""
        End Sub

        Protected Property Field(name As String) As String
            Get
                Dim value As String = Nothing
                Return If(Fields.TryGetValue(name, value), value, "")
            End Get
            Set(value As String)
                Fields(name) = If(value, "")
            End Set
        End Property

        Protected Property LineField(name As String, index As Integer) As String
            Get
                Dim value As String = Nothing
                Return If(Lines(index).TryGetValue(name, value), value, "")
            End Get
            Set(value As String)
                Lines(index)(name) = If(value, "")
            End Set
        End Property
    End Class

    Public Class Customer
        Inherits QBObject

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides ReadOnly Property Kind As String
            Get
                Return "Customer"
            End Get
        End Property

        Public Property CustomerName As String
            Get
                Return Field("Name")
            End Get
            Set(value As String)
                Field("Name") = value
            End Set
        End Property
        Public Property BillingAddress As String
            Get
                Return Field("BillAddress")
            End Get
            Set(value As String)
                Field("BillAddress") = value
            End Set
        End Property
        Public Property ShippingAddress As String
            Get
                Return Field("ShipAddress")
            End Get
            Set(value As String)
                Field("ShipAddress") = value
            End Set
        End Property
        Public Property Phone As String
            Get
                Return Field("Phone")
            End Get
            Set(value As String)
                Field("Phone") = value
            End Set
        End Property
        Public Property AlternatePhone As String
            Get
                Return Field("AltPhone")
            End Get
            Set(value As String)
                Field("AltPhone") = value
            End Set
        End Property
        Public Property Fax As String
            Get
                Return Field("Fax")
            End Get
            Set(value As String)
                Field("Fax") = value
            End Set
        End Property
        Public Property ContactName As String
            Get
                Return Field("Contact")
            End Get
            Set(value As String)
                Field("Contact") = value
            End Set
        End Property
        Public Property Email As String
            Get
                Return Field("Email")
            End Get
            Set(value As String)
                Field("Email") = value
            End Set
        End Property
        Public Property CreditLimit As String
            Get
                Return Field("CreditLimit")
            End Get
            Set(value As String)
                Field("CreditLimit") = value
            End Set
        End Property
        Public ReadOnly Property CreditCard As New CreditCardInfo

        ''' <summary>Loads the customer of that name; an InQBException when there is none.</summary>
        Public Sub GetByName(name As String)
            If Not FindBy("Name", name) Then Throw New InQBException("QuickBooks error 500: customer """ & name & """ was not found.")
        End Sub
    End Class

    ''' <summary>An invoice or credit memo: header fields and item lines (ItemCount, then the Item* values by index).</summary>
    Public MustInherit Class QBTransaction
        Inherits QBObject

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property CustomerName As String
            Get
                Return Field("CustomerRef")
            End Get
            Set(value As String)
                Field("CustomerRef") = value
            End Set
        End Property
        Public Property RefNumber As String
            Get
                Return Field("RefNumber")
            End Get
            Set(value As String)
                Field("RefNumber") = value
            End Set
        End Property
        Public Property TransactionDate As String
            Get
                Return Field("TxnDate")
            End Get
            Set(value As String)
                Field("TxnDate") = value
            End Set
        End Property
        Public Property DueDate As String
            Get
                Return Field("DueDate")
            End Get
            Set(value As String)
                Field("DueDate") = value
            End Set
        End Property
        Public Property IsToBePrinted As Boolean
            Get
                Return Field("IsToBePrinted") = "true"
            End Get
            Set(value As Boolean)
                Field("IsToBePrinted") = If(value, "true", "false")
            End Set
        End Property
        Public Property BillingAddress As String
            Get
                Return Field("BillAddress")
            End Get
            Set(value As String)
                Field("BillAddress") = value
            End Set
        End Property
        Public Property ShippingAddress As String
            Get
                Return Field("ShipAddress")
            End Get
            Set(value As String)
                Field("ShipAddress") = value
            End Set
        End Property

        Public Property ItemCount As Integer
            Get
                Return Lines.Count
            End Get
            Set(value As Integer)
                While Lines.Count < value
                    Lines.Add(New Dictionary(Of String, String))
                End While
                If Lines.Count > value Then Lines.RemoveRange(value, Lines.Count - value)
            End Set
        End Property
        Public Property ItemName(index As Integer) As String
            Get
                Return LineField("ItemRef", index)
            End Get
            Set(value As String)
                LineField("ItemRef", index) = value
            End Set
        End Property
        Public Property ItemDescription(index As Integer) As String
            Get
                Return LineField("Desc", index)
            End Get
            Set(value As String)
                LineField("Desc", index) = value
            End Set
        End Property
        Public Property ItemClassName(index As Integer) As String
            Get
                Return LineField("ClassRef", index)
            End Get
            Set(value As String)
                LineField("ClassRef", index) = value
            End Set
        End Property
        Public Property ItemQuantity(index As Integer) As String
            Get
                Return LineField("Quantity", index)
            End Get
            Set(value As String)
                LineField("Quantity", index) = value
            End Set
        End Property
        Public Property ItemRate(index As Integer) As String
            Get
                Return LineField("Rate", index)
            End Get
            Set(value As String)
                LineField("Rate", index) = value
            End Set
        End Property
    End Class

    Public Class Invoice
        Inherits QBTransaction
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides ReadOnly Property Kind As String
            Get
                Return "Invoice"
            End Get
        End Property
    End Class

    Public Class Creditmemo
        Inherits QBTransaction
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides ReadOnly Property Kind As String
            Get
                Return "CreditMemo"
            End Get
        End Property
    End Class
End Namespace
