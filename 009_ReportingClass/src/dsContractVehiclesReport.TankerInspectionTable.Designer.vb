Option Strict Off
Option Explicit On

Partial Public Class dsContractVehiclesReport
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class VehicleTankerInspectionDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of VehicleTankerInspectionDataTableRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnUnit As Global.System.Data.DataColumn
        
        Private columnUnitYear As Global.System.Data.DataColumn
        
        Private columnMake As Global.System.Data.DataColumn
        
        Private columnModel As Global.System.Data.DataColumn
        
        Private columnVIN As Global.System.Data.DataColumn
        
        Private columnTagNumber As Global.System.Data.DataColumn
        
        Private columnTagExpiration As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnTankerVExpire As Global.System.Data.DataColumn
        
        Private columnTankerVExpireDate As Global.System.Data.DataColumn
        
        Private columnTankerKExpire As Global.System.Data.DataColumn
        
        Private columnTankerKExpireDate As Global.System.Data.DataColumn
        
        Private columnTankerIExpire As Global.System.Data.DataColumn
        
        Private columnTankerIExpireDate As Global.System.Data.DataColumn
        
        Private columnTankerPExpire As Global.System.Data.DataColumn
        
        Private columnTankerPExpireDate As Global.System.Data.DataColumn
        
        Private columnTankerEExpire As Global.System.Data.DataColumn
        
        Private columnTankerEExpireDate As Global.System.Data.DataColumn
        
        Private columnPAIDue As Global.System.Data.DataColumn
        
        Private columnDOTNumber As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "VehicleTankerInspectionDataTable"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UnitYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMake
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TagNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TagExpirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagExpiration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerVExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerVExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerVExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerVExpireDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerKExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerKExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerKExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerKExpireDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerIExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerIExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerIExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerIExpireDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerPExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerPExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerPExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerPExpireDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerEExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerEExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankerEExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankerEExpireDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PAIDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DOTNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOTNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As VehicleTankerInspectionDataTableRow
            Get
                Return CType(Me.Rows(index),VehicleTankerInspectionDataTableRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VehicleTankerInspectionDataTableRowChanging As VehicleTankerInspectionDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VehicleTankerInspectionDataTableRowChanged As VehicleTankerInspectionDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VehicleTankerInspectionDataTableRowDeleting As VehicleTankerInspectionDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VehicleTankerInspectionDataTableRowDeleted As VehicleTankerInspectionDataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddVehicleTankerInspectionDataTableRow(ByVal row As VehicleTankerInspectionDataTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddVehicleTankerInspectionDataTableRow(ByVal Unit As String, ByVal UnitYear As String, ByVal Make As String, ByVal Model As String, ByVal VIN As String, ByVal TagNumber As String, ByVal TagExpiration As Date, ByVal Location As String, ByVal Notes As String, ByVal TankerVExpire As Boolean, ByVal TankerVExpireDate As Date, ByVal TankerKExpire As Boolean, ByVal TankerKExpireDate As Date, ByVal TankerIExpire As Boolean, ByVal TankerIExpireDate As Date, ByVal TankerPExpire As Boolean, ByVal TankerPExpireDate As Date, ByVal TankerEExpire As Boolean, ByVal TankerEExpireDate As Date, ByVal PAIDue As Date, ByVal DOTNumber As String, ByVal Name As String) As VehicleTankerInspectionDataTableRow
            Dim rowVehicleTankerInspectionDataTableRow As VehicleTankerInspectionDataTableRow = CType(Me.NewRow,VehicleTankerInspectionDataTableRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Unit, UnitYear, Make, Model, VIN, TagNumber, TagExpiration, Location, Notes, TankerVExpire, TankerVExpireDate, TankerKExpire, TankerKExpireDate, TankerIExpire, TankerIExpireDate, TankerPExpire, TankerPExpireDate, TankerEExpire, TankerEExpireDate, PAIDue, DOTNumber, Name}
            rowVehicleTankerInspectionDataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVehicleTankerInspectionDataTableRow)
            Return rowVehicleTankerInspectionDataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Long) As VehicleTankerInspectionDataTableRow
            Return CType(Me.Rows.Find(New Object() {ID}),VehicleTankerInspectionDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VehicleTankerInspectionDataTableDataTable = CType(MyBase.Clone,VehicleTankerInspectionDataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VehicleTankerInspectionDataTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnUnitYear = MyBase.Columns("UnitYear")
            Me.columnMake = MyBase.Columns("Make")
            Me.columnModel = MyBase.Columns("Model")
            Me.columnVIN = MyBase.Columns("VIN")
            Me.columnTagNumber = MyBase.Columns("TagNumber")
            Me.columnTagExpiration = MyBase.Columns("TagExpiration")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnTankerVExpire = MyBase.Columns("TankerVExpire")
            Me.columnTankerVExpireDate = MyBase.Columns("TankerVExpireDate")
            Me.columnTankerKExpire = MyBase.Columns("TankerKExpire")
            Me.columnTankerKExpireDate = MyBase.Columns("TankerKExpireDate")
            Me.columnTankerIExpire = MyBase.Columns("TankerIExpire")
            Me.columnTankerIExpireDate = MyBase.Columns("TankerIExpireDate")
            Me.columnTankerPExpire = MyBase.Columns("TankerPExpire")
            Me.columnTankerPExpireDate = MyBase.Columns("TankerPExpireDate")
            Me.columnTankerEExpire = MyBase.Columns("TankerEExpire")
            Me.columnTankerEExpireDate = MyBase.Columns("TankerEExpireDate")
            Me.columnPAIDue = MyBase.Columns("PAIDue")
            Me.columnDOTNumber = MyBase.Columns("DOTNumber")
            Me.columnName = MyBase.Columns("Name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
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
            Me.columnTagNumber = New Global.System.Data.DataColumn("TagNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagNumber)
            Me.columnTagExpiration = New Global.System.Data.DataColumn("TagExpiration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagExpiration)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnTankerVExpire = New Global.System.Data.DataColumn("TankerVExpire", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerVExpire)
            Me.columnTankerVExpireDate = New Global.System.Data.DataColumn("TankerVExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerVExpireDate)
            Me.columnTankerKExpire = New Global.System.Data.DataColumn("TankerKExpire", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerKExpire)
            Me.columnTankerKExpireDate = New Global.System.Data.DataColumn("TankerKExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerKExpireDate)
            Me.columnTankerIExpire = New Global.System.Data.DataColumn("TankerIExpire", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerIExpire)
            Me.columnTankerIExpireDate = New Global.System.Data.DataColumn("TankerIExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerIExpireDate)
            Me.columnTankerPExpire = New Global.System.Data.DataColumn("TankerPExpire", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerPExpire)
            Me.columnTankerPExpireDate = New Global.System.Data.DataColumn("TankerPExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerPExpireDate)
            Me.columnTankerEExpire = New Global.System.Data.DataColumn("TankerEExpire", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerEExpire)
            Me.columnTankerEExpireDate = New Global.System.Data.DataColumn("TankerEExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankerEExpireDate)
            Me.columnPAIDue = New Global.System.Data.DataColumn("PAIDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDue)
            Me.columnDOTNumber = New Global.System.Data.DataColumn("DOTNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOTNumber)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnUnit.MaxLength = 200
            Me.columnUnitYear.MaxLength = 200
            Me.columnMake.MaxLength = 200
            Me.columnModel.MaxLength = 200
            Me.columnVIN.MaxLength = 200
            Me.columnTagNumber.MaxLength = 200
            Me.columnLocation.MaxLength = 200
            Me.columnNotes.MaxLength = 2147483647
            Me.columnDOTNumber.MaxLength = 50
            Me.columnName.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewVehicleTankerInspectionDataTableRow() As VehicleTankerInspectionDataTableRow
            Return CType(Me.NewRow,VehicleTankerInspectionDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VehicleTankerInspectionDataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VehicleTankerInspectionDataTableRow)
        End Function
        
    End Class
    
End Class
