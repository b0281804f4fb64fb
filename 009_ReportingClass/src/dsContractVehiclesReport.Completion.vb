' Completes the typed DataSet dsContractVehiclesReport whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsContractVehiclesReport
    Partial Public Class VehicleDataTableDataTable
        Public Sub New()
            ' The name is assigned before the BeginInit/InitClass/EndInit sequence, so the table
            ' already carries its final name, VehicleDataTable, while InitClass runs.
            Me.TableName = "VehicleDataTable"
            ' BeginInit and EndInit are the DataTable's ISupportInitialize pair. Bracketing
            ' InitClass with them makes the table's setup one initialization batch. The DataSet's
            ' InitClass creates its VehicleDataTable through this parameterless constructor.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Friend constructor that takes only the name of the given table. It copies none of that
        ''' table's rows, columns or constraints. It calls InitVars instead of the
        ''' BeginInit/InitClass/EndInit sequence the public constructor uses. Passing Nothing throws
        ''' NullReferenceException when TableName is read.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Column accessors like this one return their column field as it is, the same DataColumn
        ''' object on every call. Each typed property of VehicleDataTableRow indexes its row through
        ''' these accessors, so the fields must be set before any row value is read or written.
        ''' </summary>
        Public ReadOnly Property ContractIDColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the field directly with no check, so a table whose fields were never set
                ' hands out Nothing here.
                Return Me.columnContractID
            End Get
        End Property
        ''' <summary>
        ''' The Name column. VehicleDataTableRow reads it as String through its Name property.
        ''' </summary>
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        ''' <summary>
        ''' Zip is read by the row as String, so leading zeros in stored text are kept as they are.
        ''' </summary>
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property
        ''' <summary>
        ''' Phone1 and Phone2 are separate columns, each with its own null test and clear on the
        ''' row.
        ''' </summary>
        Public ReadOnly Property Phone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone1
            End Get
        End Property
        Public ReadOnly Property Phone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone2
            End Get
        End Property
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        Public ReadOnly Property WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsite
            End Get
        End Property
        ''' <summary>
        ''' PrimaryContact and the two PrimaryContact columns after it are independent cells;
        ''' clearing one on a row does not clear the others.
        ''' </summary>
        Public ReadOnly Property PrimaryContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryContact
            End Get
        End Property
        Public ReadOnly Property PrimaryContactPhone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryContactPhone1
            End Get
        End Property
        Public ReadOnly Property PrimaryContactEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryContactEmail
            End Get
        End Property
        ''' <summary>
        ''' IDColumn is distinct from ContractIDColumn. The row exposes both as Long, and each can
        ''' be DBNull independently.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property
        ''' <summary>
        ''' UnitYear is exposed by the row as String, not as a number.
        ''' </summary>
        Public ReadOnly Property UnitYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitYear
            End Get
        End Property
        Public ReadOnly Property MakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMake
            End Get
        End Property
        Public ReadOnly Property ModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel
            End Get
        End Property
        Public ReadOnly Property VINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVIN
            End Get
        End Property
        ''' <summary>
        ''' GVWR is the only column that VehicleDataTableRow reads back as Double.
        ''' </summary>
        Public ReadOnly Property GVWRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGVWR
            End Get
        End Property
        ''' <summary>
        ''' PAIDue is one of five columns the row reads as Date, with TagExpiration,
        ''' NotInServiceDate, EnteredDate and EditedDate.
        ''' </summary>
        Public ReadOnly Property PAIDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDue
            End Get
        End Property
        Public ReadOnly Property TagNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagNumber
            End Get
        End Property
        Public ReadOnly Property TagExpirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagExpiration
            End Get
        End Property
        Public ReadOnly Property TireSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTireSize
            End Get
        End Property
        Public ReadOnly Property VehicleTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleType
            End Get
        End Property
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        ''' <summary>
        ''' NotInService is the only column the row reads as Boolean. The date that goes with it is
        ''' held separately in NotInServiceDateColumn.
        ''' </summary>
        Public ReadOnly Property NotInServiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotInService
            End Get
        End Property
        Public ReadOnly Property NotInServiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotInServiceDate
            End Get
        End Property
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        ''' <summary>
        ''' EnteredBy, EnteredDate, EditedBy and EditedDate are separate columns, and the row gets
        ''' and sets each one on its own.
        ''' </summary>
        Public ReadOnly Property EnteredByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnteredBy
            End Get
        End Property
        Public ReadOnly Property EnteredDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnteredDate
            End Get
        End Property
        Public ReadOnly Property EditedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEditedBy
            End Get
        End Property
        Public ReadOnly Property EditedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEditedDate
            End Get
        End Property
        Public ReadOnly Property DOTNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOTNumber
            End Get
        End Property
        ''' <summary>
        ''' SortableUnit is kept apart from UnitColumn. The row reads both as String, and setting
        ''' one does not change the other.
        ''' </summary>
        Public ReadOnly Property SortableUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortableUnit
            End Get
        End Property
        Public ReadOnly Property TagStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagState
            End Get
        End Property
        ''' <summary>
        ''' The three ELD columns (company name, device name, year) are all exposed on the row as
        ''' String.
        ''' </summary>
        Public ReadOnly Property ELDCompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnELDCompanyName
            End Get
        End Property
        Public ReadOnly Property ELDDeviceNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnELDDeviceName
            End Get
        End Property
        Public ReadOnly Property ELDYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnELDYear
            End Get
        End Property
        ''' <summary>
        ''' Last of the column accessors. Like the others, it only returns the field and does no
        ''' lookup by name.
        ''' </summary>
        Public ReadOnly Property OwnedLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnedLeased
            End Get
        End Property
    End Class
    Partial Public Class VehicleDataTableRow
        ''' <summary>
        ''' Rows are built from a DataRowBuilder, which the owning DataTable supplies when it
        ''' creates a row. The constructor is therefore Friend, and callers get rows from the table
        ''' instead of calling New.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as its typed class, so every accessor below can reach the
            ' column fields without a cast on each call. The CType throws InvalidCastException if
            ' the builder's table is some other DataTable type. A row stays with the table that
            ' built it, so the cached reference remains valid.
            Me.tableVehicleDataTable = CType(Me.Table,VehicleDataTableDataTable)
        End Sub
        ''' <summary>
        ''' The getter converts the stored object to Long. When the cell holds DBNull, the
        ''' conversion throws InvalidCastException. For example, a row whose ContractID cell is
        ''' DBNull gives True from IsContractIDNull and an exception from this getter, so test
        ''' first.
        ''' </summary>
        Public Property ContractID() As Long
            Get
                Return CType(Me(Me.tableVehicleDataTable.ContractIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                ' Stores the boxed Long in the cell through the row indexer. The DataRow then
                ' applies the column's own type conversion and validation to it.
                Me(Me.tableVehicleDataTable.ContractIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The Is...Null tests are the only reads that never throw for an empty cell. They check
        ''' the cell through the row's IsNull using the typed column.
        ''' </summary>
        Public Function IsContractIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ContractIDColumn)
        End Function
        Public Sub SetContractIDNull()
            ' Convert.DBNull is the same value as DBNull.Value. Storing it makes IsContractIDNull
            ' return True until a value is set again. If the column does not allow DBNull, the
            ' DataRow rejects the store.
            Me(Me.tableVehicleDataTable.ContractIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' On DBNull the String getter behaves like the Long one: converting DBNull to String
        ''' throws InvalidCastException rather than returning Nothing or an empty string. Check
        ''' IsNameNull before reading a possibly empty name.
        ''' </summary>
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.NameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.NameColumn) = value
            End Set
        End Property
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.NameColumn)
        End Function
        ''' <summary>
        ''' Clears only the Name cell. The other columns of the row keep their values.
        ''' </summary>
        Public Sub SetNameNull()
            Me(Me.tableVehicleDataTable.NameColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Address1 and Address2 follow the same pattern as Name: a String getter that throws on
        ''' DBNull, a setter, a null test and a clear.
        ''' </summary>
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.Address1Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.Address1Column) = value
            End Set
        End Property
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.Address1Column)
        End Function
        Public Sub SetAddress1Null()
            Me(Me.tableVehicleDataTable.Address1Column) = Global.System.Convert.DBNull
        End Sub
        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.Address2Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.Address2Column) = value
            End Set
        End Property
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.Address2Column)
        End Function
        Public Sub SetAddress2Null()
            Me(Me.tableVehicleDataTable.Address2Column) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' City, State and Zip are independent String cells. An address whose state is DBNull still
        ''' returns its city normally.
        ''' </summary>
        Public Property City() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.CityColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.CityColumn) = value
            End Set
        End Property
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.CityColumn)
        End Function
        Public Sub SetCityNull()
            Me(Me.tableVehicleDataTable.CityColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property State() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.StateColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.StateColumn) = value
            End Set
        End Property
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.StateColumn)
        End Function
        Public Sub SetStateNull()
            Me(Me.tableVehicleDataTable.StateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.ZipColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.ZipColumn) = value
            End Set
        End Property
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ZipColumn)
        End Function
        Public Sub SetZipNull()
            Me(Me.tableVehicleDataTable.ZipColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Phone numbers are held as text. The getter returns whatever string is stored, with no
        ''' formatting applied.
        ''' </summary>
        Public Property Phone1() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.Phone1Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.Phone1Column) = value
            End Set
        End Property
        Public Function IsPhone1Null() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.Phone1Column)
        End Function
        Public Sub SetPhone1Null()
            Me(Me.tableVehicleDataTable.Phone1Column) = Global.System.Convert.DBNull
        End Sub
        Public Property Phone2() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.Phone2Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.Phone2Column) = value
            End Set
        End Property
        Public Function IsPhone2Null() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.Phone2Column)
        End Function
        Public Sub SetPhone2Null()
            Me(Me.tableVehicleDataTable.Phone2Column) = Global.System.Convert.DBNull
        End Sub
        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.FaxColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.FaxColumn) = value
            End Set
        End Property
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.FaxColumn)
        End Function
        Public Sub SetFaxNull()
            Me(Me.tableVehicleDataTable.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Email and Website follow the same pattern: read IsEmailNull or IsWebsiteNull first,
        ''' since the getters throw on DBNull.
        ''' </summary>
        Public Property Email() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.EmailColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.EmailColumn) = value
            End Set
        End Property
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.EmailColumn)
        End Function
        Public Sub SetEmailNull()
            Me(Me.tableVehicleDataTable.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Website() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.WebsiteColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.WebsiteColumn) = value
            End Set
        End Property
        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.WebsiteColumn)
        End Function
        Public Sub SetWebsiteNull()
            Me(Me.tableVehicleDataTable.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The contact name getter throws on DBNull like the other String properties.
        ''' </summary>
        Public Property PrimaryContact() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.PrimaryContactColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.PrimaryContactColumn) = value
            End Set
        End Property
        Public Function IsPrimaryContactNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.PrimaryContactColumn)
        End Function
        Public Sub SetPrimaryContactNull()
            Me(Me.tableVehicleDataTable.PrimaryContactColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property PrimaryContactPhone1() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.PrimaryContactPhone1Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.PrimaryContactPhone1Column) = value
            End Set
        End Property
        Public Function IsPrimaryContactPhone1Null() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.PrimaryContactPhone1Column)
        End Function
        Public Sub SetPrimaryContactPhone1Null()
            Me(Me.tableVehicleDataTable.PrimaryContactPhone1Column) = Global.System.Convert.DBNull
        End Sub
        Public Property PrimaryContactEmail() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.PrimaryContactEmailColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.PrimaryContactEmailColumn) = value
            End Set
        End Property
        Public Function IsPrimaryContactEmailNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.PrimaryContactEmailColumn)
        End Function
        Public Sub SetPrimaryContactEmailNull()
            Me(Me.tableVehicleDataTable.PrimaryContactEmailColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Same Long pattern as ContractID but on IDColumn. Both getters throw on DBNull, so each
        ''' needs its own null test.
        ''' </summary>
        Public Property ID() As Long
            Get
                Return CType(Me(Me.tableVehicleDataTable.IDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableVehicleDataTable.IDColumn) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.IDColumn)
        End Function
        Public Sub SetIDNull()
            Me(Me.tableVehicleDataTable.IDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Unit and UnitYear are both read as String. As text, '999' sorts after '2019' because
        ''' comparison starts at the first character.
        ''' </summary>
        Public Property Unit() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.UnitColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.UnitColumn) = value
            End Set
        End Property
        Public Function IsUnitNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.UnitColumn)
        End Function
        Public Sub SetUnitNull()
            Me(Me.tableVehicleDataTable.UnitColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The year stays text. Any arithmetic or numeric ordering needs the caller to convert it
        ''' explicitly.
        ''' </summary>
        Public Property UnitYear() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.UnitYearColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.UnitYearColumn) = value
            End Set
        End Property
        Public Function IsUnitYearNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.UnitYearColumn)
        End Function
        Public Sub SetUnitYearNull()
            Me(Me.tableVehicleDataTable.UnitYearColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Make() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.MakeColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.MakeColumn) = value
            End Set
        End Property
        Public Function IsMakeNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.MakeColumn)
        End Function
        Public Sub SetMakeNull()
            Me(Me.tableVehicleDataTable.MakeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Model() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.ModelColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.ModelColumn) = value
            End Set
        End Property
        Public Function IsModelNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ModelColumn)
        End Function
        Public Sub SetModelNull()
            Me(Me.tableVehicleDataTable.ModelColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' VIN is stored and returned as the exact string in the cell. This code does no length or
        ''' format check.
        ''' </summary>
        Public Property VIN() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.VINColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.VINColumn) = value
            End Set
        End Property
        Public Function IsVINNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.VINColumn)
        End Function
        Public Sub SetVINNull()
            Me(Me.tableVehicleDataTable.VINColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The getter converts the stored object to Double, so a numeric value of another type held
        ''' in the cell is widened. DBNull throws instead, so use IsGVWRNull to tell an unknown
        ''' rating from zero.
        ''' </summary>
        Public Property GVWR() As Double
            Get
                Return CType(Me(Me.tableVehicleDataTable.GVWRColumn),Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableVehicleDataTable.GVWRColumn) = value
            End Set
        End Property
        Public Function IsGVWRNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.GVWRColumn)
        End Function
        Public Sub SetGVWRNull()
            Me(Me.tableVehicleDataTable.GVWRColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Date getter. DBNull throws InvalidCastException, so test an absent due date with
        ''' IsPAIDueNull rather than comparing it to a default Date value.
        ''' </summary>
        Public Property PAIDue() As Date
            Get
                Return CType(Me(Me.tableVehicleDataTable.PAIDueColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableVehicleDataTable.PAIDueColumn) = value
            End Set
        End Property
        Public Function IsPAIDueNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.PAIDueColumn)
        End Function
        Public Sub SetPAIDueNull()
            Me(Me.tableVehicleDataTable.PAIDueColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property TagNumber() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagNumberColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.TagNumberColumn) = value
            End Set
        End Property
        Public Function IsTagNumberNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TagNumberColumn)
        End Function
        Public Sub SetTagNumberNull()
            Me(Me.tableVehicleDataTable.TagNumberColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' TagExpiration follows the same Date rule. An empty tag date throws on read, so check
        ''' IsTagExpirationNull first.
        ''' </summary>
        Public Property TagExpiration() As Date
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagExpirationColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableVehicleDataTable.TagExpirationColumn) = value
            End Set
        End Property
        Public Function IsTagExpirationNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TagExpirationColumn)
        End Function
        Public Sub SetTagExpirationNull()
            Me(Me.tableVehicleDataTable.TagExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property TireSize() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.TireSizeColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.TireSizeColumn) = value
            End Set
        End Property
        Public Function IsTireSizeNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TireSizeColumn)
        End Function
        Public Sub SetTireSizeNull()
            Me(Me.tableVehicleDataTable.TireSizeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property VehicleType() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.VehicleTypeColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.VehicleTypeColumn) = value
            End Set
        End Property
        Public Function IsVehicleTypeNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.VehicleTypeColumn)
        End Function
        Public Sub SetVehicleTypeNull()
            Me(Me.tableVehicleDataTable.VehicleTypeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Location() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.LocationColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.LocationColumn) = value
            End Set
        End Property
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableVehicleDataTable.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' A DBNull in this cell is neither True nor False: the getter throws. A caller that wants
        ''' to treat an unset flag as in service must check IsNotInServiceNull first and choose the
        ''' default itself.
        ''' </summary>
        Public Property NotInService() As Boolean
            Get
                Return CType(Me(Me.tableVehicleDataTable.NotInServiceColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableVehicleDataTable.NotInServiceColumn) = value
            End Set
        End Property
        Public Function IsNotInServiceNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.NotInServiceColumn)
        End Function
        Public Sub SetNotInServiceNull()
            Me(Me.tableVehicleDataTable.NotInServiceColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' NotInServiceDate is independent of the NotInService flag. The code lets either one be
        ''' DBNull while the other holds a value.
        ''' </summary>
        Public Property NotInServiceDate() As Date
            Get
                Return CType(Me(Me.tableVehicleDataTable.NotInServiceDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableVehicleDataTable.NotInServiceDateColumn) = value
            End Set
        End Property
        Public Function IsNotInServiceDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.NotInServiceDateColumn)
        End Function
        Public Sub SetNotInServiceDateNull()
            Me(Me.tableVehicleDataTable.NotInServiceDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Free text read as String. As with the other String properties, a DBNull cell throws on
        ''' read, so test with IsNotesNull first.
        ''' </summary>
        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.NotesColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.NotesColumn) = value
            End Set
        End Property
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.NotesColumn)
        End Function
        ''' <summary>
        ''' From here to OwnedLeased, no Is/Set null helpers come with the properties. To test for
        ''' DBNull, call the row's IsNull with the matching column, such as
        ''' IsNull(tableVehicleDataTable.EnteredByColumn), before reading, because the getter throws
        ''' on DBNull.
        ''' </summary>
        Public Property EnteredBy() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.EnteredByColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.EnteredByColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' EnteredDate converts to Date, and DBNull throws. Setting it here does not change
        ''' EnteredBy; each audit cell is written on its own.
        ''' </summary>
        Public Property EnteredDate() As Date
            Get
                Return CType(Me(Me.tableVehicleDataTable.EnteredDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableVehicleDataTable.EnteredDateColumn) = value
            End Set
        End Property
        Public Property EditedBy() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.EditedByColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.EditedByColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' EditedDate follows the same rule as EnteredDate: an empty cell throws on read, and the
        ''' setter writes only this column.
        ''' </summary>
        Public Property EditedDate() As Date
            Get
                Return CType(Me(Me.tableVehicleDataTable.EditedDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableVehicleDataTable.EditedDateColumn) = value
            End Set
        End Property
        Public Property DOTNumber() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.DOTNumberColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.DOTNumberColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' SortableUnit is written separately from Unit. Setting Unit does not update this cell, so
        ''' a caller changing one must set the other if both are to match.
        ''' </summary>
        Public Property SortableUnit() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.SortableUnitColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.SortableUnitColumn) = value
            End Set
        End Property
        Public Property TagState() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagStateColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.TagStateColumn) = value
            End Set
        End Property
        Public Property ELDCompanyName() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDCompanyNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.ELDCompanyNameColumn) = value
            End Set
        End Property
        Public Property ELDDeviceName() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDDeviceNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.ELDDeviceNameColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' ELDYear is text like UnitYear. No numeric conversion happens here.
        ''' </summary>
        Public Property ELDYear() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDYearColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.ELDYearColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Last typed property of the vehicle row. It uses the same indexer pattern and throws on
        ''' DBNull.
        ''' </summary>
        Public Property OwnedLeased() As String
            Get
                Return CType(Me(Me.tableVehicleDataTable.OwnedLeasedColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableVehicleDataTable.OwnedLeasedColumn) = value
            End Set
        End Property
    End Class
    Partial Public Class VehicleDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Set once by the constructor and never changed by any member afterwards, so every handler
        ''' of one event sees the same row and action.
        ''' </summary>
        Private eventRow As VehicleDataTableRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Captures the row and the DataRowAction passed in. A Nothing row is stored as it is, with
        ''' no check.
        ''' </summary>
        Public Sub New(ByVal row As VehicleDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        ''' <summary>
        ''' The row the change concerns. When the action is Delete, the row's current values can no
        ''' longer be read through the typed getters.
        ''' </summary>
        Public ReadOnly Property Row() As VehicleDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' The DataRowAction describing the change, for example Add, Change or Delete, copied from
        ''' the DataTable's own event arguments.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Handler signature for vehicle row events. It receives the sender object and the typed event
    ''' arguments that carry the row and action.
    ''' </summary>
    Public Delegate Sub VehicleDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As VehicleDataTableRowChangeEvent)
    Partial Public Class VehicleTankerInspectionDataTableDataTable
        ''' <summary>
        ''' Runs the base DataTable logic first, so handlers on the untyped RowChanged event see the
        ''' change before the typed event fires. A new args object is built on every call.
        ''' RaiseEvent with no handlers attached does nothing.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The cast relies on the row being a VehicleTankerInspectionDataTableRow. A row of any
            ' other class in this table throws InvalidCastException here.
            RaiseEvent VehicleTankerInspectionDataTableRowChanged(Me, New VehicleTankerInspectionDataTableRowChangeEvent(CType(e.Row,VehicleTankerInspectionDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' The changing stage uses the same order: base handlers first, then the typed
        ''' VehicleTankerInspectionDataTableRowChanging event. An exception from a handler at this
        ''' stage propagates to the code that made the edit.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent VehicleTankerInspectionDataTableRowChanging(Me, New VehicleTankerInspectionDataTableRowChangeEvent(CType(e.Row,VehicleTankerInspectionDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires after the delete, when e.Action is Delete and the row is already in the Deleted
        ''' state. Handlers can inspect RowState but cannot read current values through the typed
        ''' getters.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent VehicleTankerInspectionDataTableRowDeleted(Me, New VehicleTankerInspectionDataTableRowChangeEvent(CType(e.Row,VehicleTankerInspectionDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires before the delete takes effect, so handlers can still read the row's values
        ''' through the typed properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent VehicleTankerInspectionDataTableRowDeleting(Me, New VehicleTankerInspectionDataTableRowChangeEvent(CType(e.Row,VehicleTankerInspectionDataTableRow), e.Action))
        End Sub
    End Class
    Partial Public Class VehicleTankerInspectionDataTableRow
        ''' <summary>
        ''' The tanker row's null tests and clears go through the row's own
        ''' tableVehicleTankerInspectionDataTable field. That field belongs to the row class, not
        ''' the DataSet field of the same name.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.IDColumn)
        End Function
        Public Sub SetIDNull()
            Me(Me.tableVehicleTankerInspectionDataTable.IDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Clears only the Model cell of this tanker row. The vehicle table's Model column is a
        ''' different column and is untouched.
        ''' </summary>
        Public Sub SetModelNull()
            Me(Me.tableVehicleTankerInspectionDataTable.ModelColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsVINNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.VINColumn)
        End Function
        Public Sub SetVINNull()
            Me(Me.tableVehicleTankerInspectionDataTable.VINColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTagNumberNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TagNumberColumn)
        End Function
        Public Sub SetTagNumberNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TagNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTagExpirationNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TagExpirationColumn)
        End Function
        Public Sub SetTagExpirationNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TagExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableVehicleTankerInspectionDataTable.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.NotesColumn)
        End Function
        Public Sub SetNotesNull()
            Me(Me.tableVehicleTankerInspectionDataTable.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Each tanker item comes as a pair of columns, XExpire and XExpireDate, and each has its
        ''' own test and clear. Clearing TankerVExpire leaves TankerVExpireDate as it was, and the
        ''' reverse also holds.
        ''' </summary>
        Public Function IsTankerVExpireNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerVExpireColumn)
        End Function
        Public Sub SetTankerVExpireNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerVExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTankerVExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerVExpireDateColumn)
        End Function
        Public Sub SetTankerVExpireDateNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerVExpireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Same pair pattern for the K columns: two independent cells, each tested and cleared on
        ''' its own.
        ''' </summary>
        Public Function IsTankerKExpireNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerKExpireColumn)
        End Function
        Public Sub SetTankerKExpireNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerKExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTankerKExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerKExpireDateColumn)
        End Function
        Public Sub SetTankerKExpireDateNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerKExpireDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTankerIExpireNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerIExpireColumn)
        End Function
        Public Sub SetTankerIExpireNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerIExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTankerIExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerIExpireDateColumn)
        End Function
        Public Sub SetTankerIExpireDateNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerIExpireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The P pair: clearing one column of the pair does not clear the other.
        ''' </summary>
        Public Function IsTankerPExpireNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerPExpireColumn)
        End Function
        Public Sub SetTankerPExpireNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerPExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTankerPExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerPExpireDateColumn)
        End Function
        Public Sub SetTankerPExpireDateNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerPExpireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The E pair, the last of the five tanker expiry pairs handled here.
        ''' </summary>
        Public Function IsTankerEExpireNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerEExpireColumn)
        End Function
        Public Sub SetTankerEExpireNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerEExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTankerEExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.TankerEExpireDateColumn)
        End Function
        Public Sub SetTankerEExpireDateNull()
            Me(Me.tableVehicleTankerInspectionDataTable.TankerEExpireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' PAIDue on the tanker table is a different column from the vehicle table's PAIDue, even
        ''' though the names match.
        ''' </summary>
        Public Function IsPAIDueNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.PAIDueColumn)
        End Function
        Public Sub SetPAIDueNull()
            Me(Me.tableVehicleTankerInspectionDataTable.PAIDueColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDOTNumberNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.DOTNumberColumn)
        End Function
        Public Sub SetDOTNumberNull()
            Me(Me.tableVehicleTankerInspectionDataTable.DOTNumberColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests and clears the tanker table's Name column only.
        ''' </summary>
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableVehicleTankerInspectionDataTable.NameColumn)
        End Function
        Public Sub SetNameNull()
            Me(Me.tableVehicleTankerInspectionDataTable.NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class VehicleTankerInspectionDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Set once by the constructor and never changed afterwards, so every handler of one event
        ''' sees the same row and action.
        ''' </summary>
        Private eventRow As VehicleTankerInspectionDataTableRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' The four OnRow overrides build these args from the cast e.Row and e.Action, passing the
        ''' DataTable's action through unchanged.
        ''' </summary>
        Public Sub New(ByVal row As VehicleTankerInspectionDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        ''' <summary>
        ''' The tanker row that changed. After a delete, its values are no longer readable through
        ''' the typed row.
        ''' </summary>
        Public ReadOnly Property Row() As VehicleTankerInspectionDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' The DataRowAction passed through from the base event arguments.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Handler signature for the four tanker row events, whose sender is the table that raised
    ''' them.
    ''' </summary>
    Public Delegate Sub VehicleTankerInspectionDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As VehicleTankerInspectionDataTableRowChangeEvent)
    ''' <summary>
    ''' Uses the same BeginInit/InitClass/EndInit bracketing as the table constructor, here with the
    ''' DataSet's ISupportInitialize pair, so both tables are created and added in one
    ''' initialization batch.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' Holds the vehicle table that InitClass creates. It stays Nothing until InitClass runs, and
    ''' the property below returns this same instance on every call.
    ''' </summary>
    Private tableVehicleDataTable As VehicleDataTableDataTable
    Public ReadOnly Property VehicleDataTable() As VehicleDataTableDataTable
        Get
            Return Me.tableVehicleDataTable
        End Get
    End Property
    ''' <summary>
    ''' Belongs to the DataSet. It is distinct from the tanker row class's field of the same name,
    ''' although after InitClass both refer to tables of the same type.
    ''' </summary>
    Private tableVehicleTankerInspectionDataTable As VehicleTankerInspectionDataTableDataTable
    Public ReadOnly Property VehicleTankerInspectionDataTable() As VehicleTankerInspectionDataTableDataTable
        Get
            Return Me.tableVehicleTankerInspectionDataTable
        End Get
    End Property
    ''' <summary>
    ''' Creates both tables and adds them to Tables in order. On a new DataSet, Tables starts empty,
    ''' so the vehicle table ends at index 0 and the tanker table at index 1.
    ''' Tables("VehicleDataTable") then returns the same object as the VehicleDataTable property.
    ''' </summary>
    Private Sub InitClass()
        ' Names the DataSet. XML written from it uses this name as the root element.
        Me.DataSetName = "dsContractVehiclesReport"
        ' With EnforceConstraints True, constraints on the tables, such as unique keys, are
        ' checked as rows change rather than deferred. Setting it False postpones the checks until
        ' it is set back to True.
        Me.EnforceConstraints = True
        Me.tableVehicleDataTable = New VehicleDataTableDataTable()
        ' Tables.Add throws DuplicateNameException if a table with the same name is already
        ' present, so InitClass must run only once per DataSet.
        MyBase.Tables.Add(Me.tableVehicleDataTable)
        Me.tableVehicleTankerInspectionDataTable = New VehicleTankerInspectionDataTableDataTable()
        ' The tanker table is added second. Code that indexes Tables by position depends on this
        ' order.
        MyBase.Tables.Add(Me.tableVehicleTankerInspectionDataTable)
    End Sub
End Class
