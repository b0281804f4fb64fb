Option Strict Off
Option Explicit On

Partial Public Class dsContractVehiclesReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class VehicleDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of VehicleDataTableRow)

        Private columnContractID As Global.System.Data.DataColumn

        Private columnName As Global.System.Data.DataColumn

        Private columnAddress1 As Global.System.Data.DataColumn

        Private columnAddress2 As Global.System.Data.DataColumn

        Private columnCity As Global.System.Data.DataColumn

        Private columnState As Global.System.Data.DataColumn

        Private columnZip As Global.System.Data.DataColumn

        Private columnPhone1 As Global.System.Data.DataColumn

        Private columnPhone2 As Global.System.Data.DataColumn

        Private columnFax As Global.System.Data.DataColumn

        Private columnEmail As Global.System.Data.DataColumn

        Private columnWebsite As Global.System.Data.DataColumn

        Private columnPrimaryContact As Global.System.Data.DataColumn

        Private columnPrimaryContactPhone1 As Global.System.Data.DataColumn

        Private columnPrimaryContactEmail As Global.System.Data.DataColumn

        Private columnID As Global.System.Data.DataColumn

        Private columnUnit As Global.System.Data.DataColumn

        Private columnUnitYear As Global.System.Data.DataColumn

        Private columnMake As Global.System.Data.DataColumn

        Private columnModel As Global.System.Data.DataColumn

        Private columnVIN As Global.System.Data.DataColumn

        Private columnGVWR As Global.System.Data.DataColumn

        Private columnPAIDue As Global.System.Data.DataColumn

        Private columnTagNumber As Global.System.Data.DataColumn

        Private columnTagExpiration As Global.System.Data.DataColumn

        Private columnTireSize As Global.System.Data.DataColumn

        Private columnVehicleType As Global.System.Data.DataColumn

        Private columnLocation As Global.System.Data.DataColumn

        Private columnNotInService As Global.System.Data.DataColumn

        Private columnNotInServiceDate As Global.System.Data.DataColumn

        Private columnNotes As Global.System.Data.DataColumn

        Private columnEnteredBy As Global.System.Data.DataColumn

        Private columnEnteredDate As Global.System.Data.DataColumn

        Private columnEditedBy As Global.System.Data.DataColumn

        Private columnEditedDate As Global.System.Data.DataColumn

        Private columnDOTNumber As Global.System.Data.DataColumn

        Private columnSortableUnit As Global.System.Data.DataColumn

        Private columnTagState As Global.System.Data.DataColumn

        Private columnELDCompanyName As Global.System.Data.DataColumn

        Private columnELDDeviceName As Global.System.Data.DataColumn

        Private columnELDYear As Global.System.Data.DataColumn

        Private columnOwnedLeased As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As VehicleDataTableRow
            Get
                Return CType(Me.Rows(index), VehicleDataTableRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event VehicleDataTableRowChanging As VehicleDataTableRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event VehicleDataTableRowChanged As VehicleDataTableRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event VehicleDataTableRowDeleting As VehicleDataTableRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event VehicleDataTableRowDeleted As VehicleDataTableRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddVehicleDataTableRow(ByVal row As VehicleDataTableRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddVehicleDataTableRow( _
                    ByVal Name As String, _
                    ByVal Address1 As String, _
                    ByVal Address2 As String, _
                    ByVal City As String, _
                    ByVal State As String, _
                    ByVal Zip As String, _
                    ByVal Phone1 As String, _
                    ByVal Phone2 As String, _
                    ByVal Fax As String, _
                    ByVal Email As String, _
                    ByVal Website As String, _
                    ByVal PrimaryContact As String, _
                    ByVal PrimaryContactPhone1 As String, _
                    ByVal PrimaryContactEmail As String, _
                    ByVal Unit As String, _
                    ByVal UnitYear As String, _
                    ByVal Make As String, _
                    ByVal Model As String, _
                    ByVal VIN As String, _
                    ByVal GVWR As Double, _
                    ByVal PAIDue As Date, _
                    ByVal TagNumber As String, _
                    ByVal TagExpiration As Date, _
                    ByVal TireSize As String, _
                    ByVal VehicleType As String, _
                    ByVal Location As String, _
                    ByVal NotInService As Boolean, _
                    ByVal NotInServiceDate As Date, _
                    ByVal Notes As String, _
                    ByVal EnteredBy As String, _
                    ByVal EnteredDate As Date, _
                    ByVal EditedBy As String, _
                    ByVal EditedDate As Date, _
                    ByVal DOTNumber As String, _
                    ByVal SortableUnit As String, _
                    ByVal TagState As String, _
                    ByVal ELDCompanyName As String, _
                    ByVal ELDDeviceName As String, _
                    ByVal ELDYear As String, _
                    ByVal OwnedLeased As String) As VehicleDataTableRow
            Dim rowVehicleDataTableRow As VehicleDataTableRow = CType(Me.NewRow, VehicleDataTableRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, Address1, Address2, City, State, Zip, Phone1, Phone2, Fax, Email, Website, PrimaryContact, PrimaryContactPhone1, PrimaryContactEmail, Nothing, Unit, UnitYear, Make, Model, VIN, GVWR, PAIDue, TagNumber, TagExpiration, TireSize, VehicleType, Location, NotInService, NotInServiceDate, Notes, EnteredBy, EnteredDate, EditedBy, EditedDate, DOTNumber, SortableUnit, TagState, ELDCompanyName, ELDDeviceName, ELDYear, OwnedLeased}
            rowVehicleDataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVehicleDataTableRow)
            Return rowVehicleDataTableRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VehicleDataTableDataTable = CType(MyBase.Clone, VehicleDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VehicleDataTableDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnContractID = MyBase.Columns("ContractID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnPhone1 = MyBase.Columns("Phone1")
            Me.columnPhone2 = MyBase.Columns("Phone2")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnWebsite = MyBase.Columns("Website")
            Me.columnPrimaryContact = MyBase.Columns("PrimaryContact")
            Me.columnPrimaryContactPhone1 = MyBase.Columns("PrimaryContactPhone1")
            Me.columnPrimaryContactEmail = MyBase.Columns("PrimaryContactEmail")
            Me.columnID = MyBase.Columns("ID")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnUnitYear = MyBase.Columns("UnitYear")
            Me.columnMake = MyBase.Columns("Make")
            Me.columnModel = MyBase.Columns("Model")
            Me.columnVIN = MyBase.Columns("VIN")
            Me.columnGVWR = MyBase.Columns("GVWR")
            Me.columnPAIDue = MyBase.Columns("PAIDue")
            Me.columnTagNumber = MyBase.Columns("TagNumber")
            Me.columnTagExpiration = MyBase.Columns("TagExpiration")
            Me.columnTireSize = MyBase.Columns("TireSize")
            Me.columnVehicleType = MyBase.Columns("VehicleType")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnNotInService = MyBase.Columns("NotInService")
            Me.columnNotInServiceDate = MyBase.Columns("NotInServiceDate")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnEnteredBy = MyBase.Columns("EnteredBy")
            Me.columnEnteredDate = MyBase.Columns("EnteredDate")
            Me.columnEditedBy = MyBase.Columns("EditedBy")
            Me.columnEditedDate = MyBase.Columns("EditedDate")
            Me.columnDOTNumber = MyBase.Columns("DOTNumber")
            Me.columnSortableUnit = MyBase.Columns("SortableUnit")
            Me.columnTagState = MyBase.Columns("TagState")
            Me.columnELDCompanyName = MyBase.Columns("ELDCompanyName")
            Me.columnELDDeviceName = MyBase.Columns("ELDDeviceName")
            Me.columnELDYear = MyBase.Columns("ELDYear")
            Me.columnOwnedLeased = MyBase.Columns("OwnedLeased")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            Me.columnContractID = New Global.System.Data.DataColumn("ContractID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnPhone1 = New Global.System.Data.DataColumn("Phone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone1)
            Me.columnPhone2 = New Global.System.Data.DataColumn("Phone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone2)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnWebsite = New Global.System.Data.DataColumn("Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsite)
            Me.columnPrimaryContact = New Global.System.Data.DataColumn("PrimaryContact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryContact)
            Me.columnPrimaryContactPhone1 = New Global.System.Data.DataColumn("PrimaryContactPhone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryContactPhone1)
            Me.columnPrimaryContactEmail = New Global.System.Data.DataColumn("PrimaryContactEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryContactEmail)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnUnitYear = New Global.System.Data.DataColumn("UnitYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitYear)
            Me.columnMake = New Global.System.Data.DataColumn("Make", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMake)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            Me.columnVIN = New Global.System.Data.DataColumn("VIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVIN)
            Me.columnGVWR = New Global.System.Data.DataColumn("GVWR", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGVWR)
            Me.columnPAIDue = New Global.System.Data.DataColumn("PAIDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDue)
            Me.columnTagNumber = New Global.System.Data.DataColumn("TagNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagNumber)
            Me.columnTagExpiration = New Global.System.Data.DataColumn("TagExpiration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagExpiration)
            Me.columnTireSize = New Global.System.Data.DataColumn("TireSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTireSize)
            Me.columnVehicleType = New Global.System.Data.DataColumn("VehicleType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleType)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnNotInService = New Global.System.Data.DataColumn("NotInService", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotInService)
            Me.columnNotInServiceDate = New Global.System.Data.DataColumn("NotInServiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotInServiceDate)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnEnteredBy = New Global.System.Data.DataColumn("EnteredBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredBy)
            Me.columnEnteredDate = New Global.System.Data.DataColumn("EnteredDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredDate)
            Me.columnEditedBy = New Global.System.Data.DataColumn("EditedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditedBy)
            Me.columnEditedDate = New Global.System.Data.DataColumn("EditedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditedDate)
            Me.columnDOTNumber = New Global.System.Data.DataColumn("DOTNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOTNumber)
            Me.columnSortableUnit = New Global.System.Data.DataColumn("SortableUnit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortableUnit)
            Me.columnTagState = New Global.System.Data.DataColumn("TagState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagState)
            Me.columnELDCompanyName = New Global.System.Data.DataColumn("ELDCompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDCompanyName)
            Me.columnELDDeviceName = New Global.System.Data.DataColumn("ELDDeviceName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDDeviceName)
            Me.columnELDYear = New Global.System.Data.DataColumn("ELDYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDYear)
            Me.columnOwnedLeased = New Global.System.Data.DataColumn("OwnedLeased", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwnedLeased)
            Me.columnContractID.AutoIncrement = True
            Me.columnContractID.AutoIncrementSeed = -1
            Me.columnContractID.AutoIncrementStep = -1
            Me.columnContractID.AllowDBNull = False
            Me.columnContractID.ReadOnly = True
            Me.columnName.MaxLength = 200
            Me.columnAddress1.MaxLength = 100
            Me.columnAddress2.MaxLength = 100
            Me.columnCity.MaxLength = 100
            Me.columnState.MaxLength = 50
            Me.columnZip.MaxLength = 50
            Me.columnPhone1.MaxLength = 50
            Me.columnPhone2.MaxLength = 50
            Me.columnFax.MaxLength = 50
            Me.columnEmail.MaxLength = 50
            Me.columnWebsite.MaxLength = 200
            Me.columnPrimaryContact.MaxLength = 100
            Me.columnPrimaryContactPhone1.MaxLength = 100
            Me.columnPrimaryContactEmail.MaxLength = 100
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.ReadOnly = True
            Me.columnUnit.MaxLength = 200
            Me.columnUnitYear.MaxLength = 200
            Me.columnMake.MaxLength = 200
            Me.columnModel.MaxLength = 200
            Me.columnVIN.MaxLength = 200
            Me.columnTagNumber.MaxLength = 200
            Me.columnTireSize.MaxLength = 200
            Me.columnVehicleType.MaxLength = 100
            Me.columnLocation.MaxLength = 200
            Me.columnNotes.MaxLength = 2147483647
            Me.columnEnteredBy.MaxLength = 50
            Me.columnEditedBy.MaxLength = 50
            Me.columnDOTNumber.MaxLength = 50
            Me.columnSortableUnit.ReadOnly = True
            Me.columnSortableUnit.MaxLength = 200
            Me.columnTagState.MaxLength = 50
            Me.columnELDCompanyName.MaxLength = 250
            Me.columnELDDeviceName.MaxLength = 250
            Me.columnELDYear.MaxLength = 50
            Me.columnOwnedLeased.MaxLength = 50
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewVehicleDataTableRow() As VehicleDataTableRow
            Return CType(Me.NewRow, VehicleDataTableRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VehicleDataTableRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VehicleDataTableRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VehicleDataTableRowChangedEvent) Is Nothing) Then
                RaiseEvent VehicleDataTableRowChanged(Me, New VehicleDataTableRowChangeEvent(CType(e.Row, VehicleDataTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VehicleDataTableRowChangingEvent) Is Nothing) Then
                RaiseEvent VehicleDataTableRowChanging(Me, New VehicleDataTableRowChangeEvent(CType(e.Row, VehicleDataTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VehicleDataTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent VehicleDataTableRowDeleted(Me, New VehicleDataTableRowChangeEvent(CType(e.Row, VehicleDataTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VehicleDataTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent VehicleDataTableRowDeleting(Me, New VehicleDataTableRowChangeEvent(CType(e.Row, VehicleDataTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveVehicleDataTableRow(ByVal row As VehicleDataTableRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsContractVehiclesReport = New dsContractVehiclesReport()
            Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any.Namespace = "http://www.w3.org/2001/XMLSchema"
            any.MinOccurs = New Decimal(0)
            any.MaxOccurs = Decimal.MaxValue
            any.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any1.MinOccurs = New Decimal(1)
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "VehicleDataTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

End Class
