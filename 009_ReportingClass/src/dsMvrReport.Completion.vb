' Completes the typed DataSet dsMvrReport whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsMvrReport
    Partial Public Class IncidentPointsDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of IncidentPointsDataTableRow)
        ''' <summary>
        ''' Cached reference to the StatePoints column, with RiskPoints and Incidents below. The row
        ''' class reads and writes cells through these references instead of looking a column up by
        ''' name on each access.
        ''' </summary>
        Private columnStatePoints As Global.System.Data.DataColumn
        Private columnRiskPoints As Global.System.Data.DataColumn
        Private columnIncidents As Global.System.Data.DataColumn
        ''' <summary>
        ''' Builds this table from scratch. InitClass creates its three Integer columns between
        ''' BeginInit and EndInit, so initialization finishes only after every column is in place.
        ''' </summary>
        Public Sub New()
            Me.TableName = "IncidentPointsDataTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Wraps an existing table by name. Only TableName is copied from the argument, and then
        ''' the column fields are bound by name from this instance's own Columns. The argument's
        ''' columns and rows are not copied here.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' The column accessors return the cached fields. They are Nothing until InitClass or
        ''' InitVars has run on this instance.
        ''' </summary>
        Public ReadOnly Property StatePointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatePoints
            End Get
        End Property
        Public ReadOnly Property RiskPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRiskPoints
            End Get
        End Property
        Public ReadOnly Property IncidentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncidents
            End Get
        End Property
        ''' <summary>
        ''' Reads Rows.Count directly, so rows marked Deleted but not yet accepted are still
        ''' counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Typed indexer that fetches Rows(index) and casts it. The index must be from 0 to Count -
        ''' 1, so Item(0) on an empty table throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As IncidentPointsDataTableRow
            Get
                Return CType(Me.Rows(index),IncidentPointsDataTableRow)
            End Get
        End Property
        ''' <summary>
        ''' These four events are raised by the On... overrides at the end of the class, each after
        ''' the base DataTable event has fired.
        ''' </summary>
        Public Event IncidentPointsDataTableRowChanging As IncidentPointsDataTableRowChangeEventHandler
        Public Event IncidentPointsDataTableRowChanged As IncidentPointsDataTableRowChangeEventHandler
        Public Event IncidentPointsDataTableRowDeleting As IncidentPointsDataTableRowChangeEventHandler
        Public Event IncidentPointsDataTableRowDeleted As IncidentPointsDataTableRowChangeEventHandler
        ''' <summary>
        ''' Adds a row made by NewIncidentPointsDataTableRow. Rows.Add rejects a row that already
        ''' belongs to a table, so a row cannot be added twice or moved this way.
        ''' </summary>
        Public Overloads Sub AddIncidentPointsDataTableRow(ByVal row As IncidentPointsDataTableRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' The base clone builds the copy through CreateInstance and copies the schema without the
        ''' rows. InitVars then points the copy's fields at the copy's own columns, so its typed
        ''' properties work on the copy and not on this table.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IncidentPointsDataTableDataTable = CType(MyBase.Clone,IncidentPointsDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Lets base operations such as Clone create this typed class instead of a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IncidentPointsDataTableDataTable()
        End Function
        ''' <summary>
        ''' Binds each field by column name. The names must match those given in InitClass, and a
        ''' name that is not found leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnStatePoints = MyBase.Columns("StatePoints")
            Me.columnRiskPoints = MyBase.Columns("RiskPoints")
            Me.columnIncidents = MyBase.Columns("Incidents")
        End Sub
        ''' <summary>
        ''' All three columns are Integer, have no expression and map to XML elements. None sets
        ''' AllowDBNull or a default, so each cell of a new row starts as DBNull.
        ''' </summary>
        Private Sub InitClass()
            Me.columnStatePoints = New Global.System.Data.DataColumn("StatePoints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatePoints)
            Me.columnRiskPoints = New Global.System.Data.DataColumn("RiskPoints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiskPoints)
            Me.columnIncidents = New Global.System.Data.DataColumn("Incidents", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncidents)
        End Sub
        ''' <summary>
        ''' Returns a detached row with this table's schema. It joins Rows only when passed to
        ''' AddIncidentPointsDataTableRow.
        ''' </summary>
        Public Function NewIncidentPointsDataTableRow() As IncidentPointsDataTableRow
            Return CType(Me.NewRow,IncidentPointsDataTableRow)
        End Function
        ''' <summary>
        ''' The DataTable calls this each time it needs a row object, so every row of this table,
        ''' whether created or loaded, is an IncidentPointsDataTableRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IncidentPointsDataTableRow(builder)
        End Function
        ''' <summary>
        ''' Tells the base class which row type to use when it creates typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IncidentPointsDataTableRow)
        End Function
        ''' <summary>
        ''' The base handler runs first, then the typed event. The cast of e.Row holds because
        ''' NewRowFromBuilder creates only this row type.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent IncidentPointsDataTableRowChanged(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Changing fires before the change is committed, so a handler sees the pending action in
        ''' e.Action.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent IncidentPointsDataTableRowChanging(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Deleted fires after the row is marked deleted. Its current values can then no longer be
        ''' read, only its original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent IncidentPointsDataTableRowDeleted(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Deleting fires while the row's current values are still readable, so handlers that need
        ''' the data should use this event rather than Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent IncidentPointsDataTableRowDeleting(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
    End Class
    Partial Public Class IncidentPointsDataTableRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Owning table, captured once in the constructor so each property can reach the cached
        ''' columns without a lookup.
        ''' </summary>
        Private tableIncidentPointsDataTable As IncidentPointsDataTableDataTable
        ''' <summary>
        ''' Rows are created through the table's NewRowFromBuilder. The base constructor has already
        ''' set Me.Table, so this cast picks up the owning typed table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIncidentPointsDataTable = CType(Me.Table,IncidentPointsDataTableDataTable)
        End Sub
        ''' <summary>
        ''' Reading fails with a cast error while the cell is DBNull, which is the state of a fresh
        ''' row, so check IsStatePointsNull first. A cell set to 4 reads back as 4.
        ''' </summary>
        Public Property StatePoints() As Integer
            Get
                Return CType(Me(Me.tableIncidentPointsDataTable.StatePointsColumn),Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIncidentPointsDataTable.StatePointsColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' True when the cell holds DBNull, whether from a new row, a null loaded value or
        ''' SetStatePointsNull.
        ''' </summary>
        Public Function IsStatePointsNull() As Boolean
            Return Me.IsNull(Me.tableIncidentPointsDataTable.StatePointsColumn)
        End Function
        ''' <summary>
        ''' Convert.DBNull is the same value as DBNull.Value, so this returns the cell to the state
        ''' a new row starts in.
        ''' </summary>
        Public Sub SetStatePointsNull()
            Me(Me.tableIncidentPointsDataTable.StatePointsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Same pattern for the Integer RiskPoints cell: assigning 12 stores 12, and reading a
        ''' DBNull cell fails.
        ''' </summary>
        Public Property RiskPoints() As Integer
            Get
                Return CType(Me(Me.tableIncidentPointsDataTable.RiskPointsColumn),Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIncidentPointsDataTable.RiskPointsColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Check this before reading RiskPoints on a row that may not have been given a value.
        ''' </summary>
        Public Function IsRiskPointsNull() As Boolean
            Return Me.IsNull(Me.tableIncidentPointsDataTable.RiskPointsColumn)
        End Function
        Public Sub SetRiskPointsNull()
            Me(Me.tableIncidentPointsDataTable.RiskPointsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Incidents is read and written like the two point counts. None of the three is derived
        ''' from the others here, so each one must be set separately.
        ''' </summary>
        Public Property Incidents() As Integer
            Get
                Return CType(Me(Me.tableIncidentPointsDataTable.IncidentsColumn),Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIncidentPointsDataTable.IncidentsColumn) = value
            End Set
        End Property
        Public Function IsIncidentsNull() As Boolean
            Return Me.IsNull(Me.tableIncidentPointsDataTable.IncidentsColumn)
        End Function
        ''' <summary>
        ''' After this call, IsIncidentsNull returns True, and the Incidents getter fails until a
        ''' new value is assigned.
        ''' </summary>
        Public Sub SetIncidentsNull()
            Me(Me.tableIncidentPointsDataTable.IncidentsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class IncidentPointsDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action are captured when the event is raised and are read-only afterwards.
        ''' </summary>
        Private eventRow As IncidentPointsDataTableRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Receives the row already cast to the typed row, and the DataRowAction from the base
        ''' event, such as Add when a row joins the table or Change after an edit.
        ''' </summary>
        Public Sub New(ByVal row As IncidentPointsDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As IncidentPointsDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature shared by the four typed row events of IncidentPointsDataTableDataTable. The
    ''' sender is the table that raises them.
    ''' </summary>
    Public Delegate Sub IncidentPointsDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As IncidentPointsDataTableRowChangeEvent)
    Partial Public Class MvrReportDataTable
        Inherits Global.System.Data.TypedTableBase(Of MvrReportRow)
        ''' <summary>
        ''' One cached DataColumn per MvrReport column, 39 in all, filled by InitClass or InitVars.
        ''' The row class reaches every cell through these fields.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        Private columnAbstractDate As Global.System.Data.DataColumn
        Private columnBirthDate As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnClientId As Global.System.Data.DataColumn
        Private columnClientName As Global.System.Data.DataColumn
        Private columnClientRiskCategory As Global.System.Data.DataColumn
        Private columnClientRiskPoints As Global.System.Data.DataColumn
        Private columncontractId As Global.System.Data.DataColumn
        Private columnDivisionName As Global.System.Data.DataColumn
        ''' <summary>
        ''' DoNotBill and the four Needs... columns further down are the table's Boolean flags. Each
        ''' one can be True, False or DBNull.
        ''' </summary>
        Private columnDoNotBill As Global.System.Data.DataColumn
        Private columndriverId As Global.System.Data.DataColumn
        Private columnDriverReferenceNumber As Global.System.Data.DataColumn
        ''' <summary>
        ''' Holds text like the other String columns. Nothing in this class parses or checks its
        ''' content.
        ''' </summary>
        Private columnEnvocUnparseOrderData As Global.System.Data.DataColumn
        Private columnErrorCode As Global.System.Data.DataColumn
        Private columnErrorDescription As Global.System.Data.DataColumn
        Private columnExternalReference As Global.System.Data.DataColumn
        Private columnEyeColor As Global.System.Data.DataColumn
        Private columnFirstName As Global.System.Data.DataColumn
        Private columnGender As Global.System.Data.DataColumn
        Private columnHeight As Global.System.Data.DataColumn
        Private columnLastName As Global.System.Data.DataColumn
        Private columnLicenseNumber As Global.System.Data.DataColumn
        Private columnLicenseState As Global.System.Data.DataColumn
        Private columnMiddleName As Global.System.Data.DataColumn
        Private columnNeedsBilled As Global.System.Data.DataColumn
        Private columnNeedsDriverDoc As Global.System.Data.DataColumn
        Private columnNeedsNotificationEmail As Global.System.Data.DataColumn
        Private columnNeedsReportEmail As Global.System.Data.DataColumn
        Private columnPostalCode As Global.System.Data.DataColumn
        ''' <summary>
        ''' preEmpID is one of five Long identifier columns here, along with id, contractId,
        ''' driverId and reportId.
        ''' </summary>
        Private columnpreEmpID As Global.System.Data.DataColumn
        Private columnreceivedDate As Global.System.Data.DataColumn
        Private columnreportId As Global.System.Data.DataColumn
        Private columnReportSource As Global.System.Data.DataColumn
        Private columnRequestedBy As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnStreetAddress As Global.System.Data.DataColumn
        Private columnWeight As Global.System.Data.DataColumn
        Private columnCustomerName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the MvrReport table. The name set here is the key a DataSet or adapter mapping
        ''' uses to find it, and InitClass adds the columns inside the BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "MvrReport"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Wraps an existing table the same way as the other typed tables: only TableName is copied
        ''' before the fields are bound by name from this instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' The column accessors give out the cached DataColumn objects. These can be used for
        ''' sorting, Select expressions or binding without repeating the column name strings.
        ''' </summary>
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property AbstractDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbstractDate
            End Get
        End Property
        Public ReadOnly Property BirthDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthDate
            End Get
        End Property
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        Public ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property
        Public ReadOnly Property ClientNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientName
            End Get
        End Property
        Public ReadOnly Property ClientRiskCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRiskCategory
            End Get
        End Property
        ''' <summary>
        ''' ClientRiskPoints is the table's only Double column, unlike the Integer point columns of
        ''' the incident and alert tables.
        ''' </summary>
        Public ReadOnly Property ClientRiskPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRiskPoints
            End Get
        End Property
        Public ReadOnly Property contractIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontractId
            End Get
        End Property
        Public ReadOnly Property DivisionNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivisionName
            End Get
        End Property
        ''' <summary>
        ''' Exposes the Boolean DoNotBill column. Its row property returns a Boolean only when the
        ''' cell is not DBNull.
        ''' </summary>
        Public ReadOnly Property DoNotBillColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotBill
            End Get
        End Property
        Public ReadOnly Property driverIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndriverId
            End Get
        End Property
        Public ReadOnly Property DriverReferenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDriverReferenceNumber
            End Get
        End Property
        Public ReadOnly Property EnvocUnparseOrderDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnvocUnparseOrderData
            End Get
        End Property
        Public ReadOnly Property ErrorCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorCode
            End Get
        End Property
        Public ReadOnly Property ErrorDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorDescription
            End Get
        End Property
        Public ReadOnly Property ExternalReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExternalReference
            End Get
        End Property
        Public ReadOnly Property EyeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEyeColor
            End Get
        End Property
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        ''' <summary>
        ''' Height and Weight are String columns, so they keep whatever text was loaded, with no
        ''' unit or numeric check.
        ''' </summary>
        Public ReadOnly Property HeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeight
            End Get
        End Property
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        Public ReadOnly Property LicenseNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseNumber
            End Get
        End Property
        Public ReadOnly Property LicenseStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseState
            End Get
        End Property
        Public ReadOnly Property MiddleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleName
            End Get
        End Property
        Public ReadOnly Property NeedsBilledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNeedsBilled
            End Get
        End Property
        Public ReadOnly Property NeedsDriverDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNeedsDriverDoc
            End Get
        End Property
        Public ReadOnly Property NeedsNotificationEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNeedsNotificationEmail
            End Get
        End Property
        Public ReadOnly Property NeedsReportEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNeedsReportEmail
            End Get
        End Property
        Public ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostalCode
            End Get
        End Property
        ''' <summary>
        ''' The lowercase start is the column's real name. InitVars looks it up as "preEmpID", so
        ''' the spelling must not change on one side only.
        ''' </summary>
        Public ReadOnly Property preEmpIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpreEmpID
            End Get
        End Property
        Public ReadOnly Property receivedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceivedDate
            End Get
        End Property
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property ReportSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportSource
            End Get
        End Property
        Public ReadOnly Property RequestedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRequestedBy
            End Get
        End Property
        ''' <summary>
        ''' State and LicenseState are separate String columns. Setting one leaves the other
        ''' unchanged.
        ''' </summary>
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        Public ReadOnly Property StreetAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStreetAddress
            End Get
        End Property
        Public ReadOnly Property WeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeight
            End Get
        End Property
        ''' <summary>
        ''' CustomerName is added last in InitClass, so it has the highest ordinal, 38. It is a
        ''' separate column from ClientName.
        ''' </summary>
        Public ReadOnly Property CustomerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerName
            End Get
        End Property
        ''' <summary>
        ''' Counts every row in Rows, including deleted rows that are still waiting for
        ''' AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Casts Rows(index) to MvrReportRow. An index from 0 to Count - 1 is required.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As MvrReportRow
            Get
                Return CType(Me.Rows(index),MvrReportRow)
            End Get
        End Property
        ''' <summary>
        ''' Raised by the overrides near the end of the class, always after the matching base
        ''' DataTable event.
        ''' </summary>
        Public Event MvrReportRowChanging As MvrReportRowChangeEventHandler
        Public Event MvrReportRowChanged As MvrReportRowChangeEventHandler
        Public Event MvrReportRowDeleting As MvrReportRowChangeEventHandler
        Public Event MvrReportRowDeleted As MvrReportRowChangeEventHandler
        ''' <summary>
        ''' The row must be one created by NewMvrReportRow that is not yet in any table. Rows.Add
        ''' rejects rows that already have a table.
        ''' </summary>
        Public Overloads Sub AddMvrReportRow(ByVal row As MvrReportRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' The schema is copied without the data. InitVars then rebinds all 39 fields to the
        ''' clone's own columns, so typed reads on the clone use the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MvrReportDataTable = CType(MyBase.Clone,MvrReportDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Used by base operations to create a new MvrReportDataTable rather than a plain
        ''' DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MvrReportDataTable()
        End Function
        ''' <summary>
        ''' Looks up each of the 39 columns by the same names InitClass uses. A renamed column must
        ''' change in both methods, or its field here stays Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnAbstractDate = MyBase.Columns("AbstractDate")
            Me.columnBirthDate = MyBase.Columns("BirthDate")
            Me.columnCity = MyBase.Columns("City")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnClientName = MyBase.Columns("ClientName")
            Me.columnClientRiskCategory = MyBase.Columns("ClientRiskCategory")
            Me.columnClientRiskPoints = MyBase.Columns("ClientRiskPoints")
            Me.columncontractId = MyBase.Columns("contractId")
            Me.columnDivisionName = MyBase.Columns("DivisionName")
            Me.columnDoNotBill = MyBase.Columns("DoNotBill")
            Me.columndriverId = MyBase.Columns("driverId")
            Me.columnDriverReferenceNumber = MyBase.Columns("DriverReferenceNumber")
            Me.columnEnvocUnparseOrderData = MyBase.Columns("EnvocUnparseOrderData")
            Me.columnErrorCode = MyBase.Columns("ErrorCode")
            Me.columnErrorDescription = MyBase.Columns("ErrorDescription")
            Me.columnExternalReference = MyBase.Columns("ExternalReference")
            Me.columnEyeColor = MyBase.Columns("EyeColor")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnHeight = MyBase.Columns("Height")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnLicenseNumber = MyBase.Columns("LicenseNumber")
            Me.columnLicenseState = MyBase.Columns("LicenseState")
            Me.columnMiddleName = MyBase.Columns("MiddleName")
            Me.columnNeedsBilled = MyBase.Columns("NeedsBilled")
            Me.columnNeedsDriverDoc = MyBase.Columns("NeedsDriverDoc")
            Me.columnNeedsNotificationEmail = MyBase.Columns("NeedsNotificationEmail")
            Me.columnNeedsReportEmail = MyBase.Columns("NeedsReportEmail")
            Me.columnPostalCode = MyBase.Columns("PostalCode")
            Me.columnpreEmpID = MyBase.Columns("preEmpID")
            Me.columnreceivedDate = MyBase.Columns("receivedDate")
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnReportSource = MyBase.Columns("ReportSource")
            Me.columnRequestedBy = MyBase.Columns("RequestedBy")
            Me.columnState = MyBase.Columns("State")
            Me.columnStreetAddress = MyBase.Columns("StreetAddress")
            Me.columnWeight = MyBase.Columns("Weight")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
        End Sub
        ''' <summary>
        ''' Defines every column: id, contractId, driverId, preEmpID and reportId are Long.
        ''' AbstractDate, BirthDate and receivedDate are Date, ClientRiskPoints is Double, DoNotBill
        ''' and the four Needs... flags are Boolean, and the rest are String. No column is marked
        ''' unique or required.
        ''' </summary>
        Private Sub InitClass()
            ' The add order fixes the ordinals: id is column 0, AbstractDate is column 1, and so
            ' on down to CustomerName.
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnAbstractDate = New Global.System.Data.DataColumn("AbstractDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbstractDate)
            Me.columnBirthDate = New Global.System.Data.DataColumn("BirthDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthDate)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnClientName = New Global.System.Data.DataColumn("ClientName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientName)
            Me.columnClientRiskCategory = New Global.System.Data.DataColumn("ClientRiskCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRiskCategory)
            ' Being Double, this keeps fractional values: 2.5 stays 2.5, where an Integer column
            ' could not hold the fraction.
            Me.columnClientRiskPoints = New Global.System.Data.DataColumn("ClientRiskPoints", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRiskPoints)
            Me.columncontractId = New Global.System.Data.DataColumn("contractId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontractId)
            Me.columnDivisionName = New Global.System.Data.DataColumn("DivisionName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDivisionName)
            ' Boolean with no default, so a new row's DoNotBill is DBNull, neither True nor False,
            ' until it is set.
            Me.columnDoNotBill = New Global.System.Data.DataColumn("DoNotBill", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotBill)
            Me.columndriverId = New Global.System.Data.DataColumn("driverId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndriverId)
            Me.columnDriverReferenceNumber = New Global.System.Data.DataColumn("DriverReferenceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDriverReferenceNumber)
            Me.columnEnvocUnparseOrderData = New Global.System.Data.DataColumn("EnvocUnparseOrderData", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvocUnparseOrderData)
            Me.columnErrorCode = New Global.System.Data.DataColumn("ErrorCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorCode)
            Me.columnErrorDescription = New Global.System.Data.DataColumn("ErrorDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorDescription)
            Me.columnExternalReference = New Global.System.Data.DataColumn("ExternalReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExternalReference)
            Me.columnEyeColor = New Global.System.Data.DataColumn("EyeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEyeColor)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            ' Height is text, so a value such as "5-10" is kept exactly as given.
            Me.columnHeight = New Global.System.Data.DataColumn("Height", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeight)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnLicenseNumber = New Global.System.Data.DataColumn("LicenseNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseNumber)
            Me.columnLicenseState = New Global.System.Data.DataColumn("LicenseState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseState)
            Me.columnMiddleName = New Global.System.Data.DataColumn("MiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleName)
            ' The four Needs... flags are added one after another as Boolean columns. Each starts
            ' as DBNull on a new row.
            Me.columnNeedsBilled = New Global.System.Data.DataColumn("NeedsBilled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNeedsBilled)
            Me.columnNeedsDriverDoc = New Global.System.Data.DataColumn("NeedsDriverDoc", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNeedsDriverDoc)
            Me.columnNeedsNotificationEmail = New Global.System.Data.DataColumn("NeedsNotificationEmail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNeedsNotificationEmail)
            Me.columnNeedsReportEmail = New Global.System.Data.DataColumn("NeedsReportEmail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNeedsReportEmail)
            Me.columnPostalCode = New Global.System.Data.DataColumn("PostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostalCode)
            Me.columnpreEmpID = New Global.System.Data.DataColumn("preEmpID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreEmpID)
            ' receivedDate is a Date column. Setting it to a Date stores that value, including the
            ' time of day.
            Me.columnreceivedDate = New Global.System.Data.DataColumn("receivedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceivedDate)
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnReportSource = New Global.System.Data.DataColumn("ReportSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportSource)
            Me.columnRequestedBy = New Global.System.Data.DataColumn("RequestedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestedBy)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnStreetAddress = New Global.System.Data.DataColumn("StreetAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStreetAddress)
            Me.columnWeight = New Global.System.Data.DataColumn("Weight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeight)
            Me.columnCustomerName = New Global.System.Data.DataColumn("CustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
        End Sub
        ''' <summary>
        ''' Returns a detached row built by NewRowFromBuilder. Its cells are all DBNull until set,
        ''' and it joins the table only through AddMvrReportRow.
        ''' </summary>
        Public Function NewMvrReportRow() As MvrReportRow
            Return CType(Me.NewRow,MvrReportRow)
        End Function
        ''' <summary>
        ''' Called by the base table for every row it creates, so rows loaded or created here are
        ''' always MvrReportRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MvrReportRow(builder)
        End Function
        ''' <summary>
        ''' Gives the base class the typed row type to use when it creates typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MvrReportRow)
        End Function
        ''' <summary>
        ''' The base event fires before the typed MvrReportRowChanged, so handlers of the plain
        ''' RowChanged event run first.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MvrReportRowChanged(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
        ''' <summary>
        ''' Raised before a change is committed. e.Action shows what is about to happen to the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MvrReportRowChanging(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
        ''' <summary>
        ''' After deletion, only the row's original values can be read, not its current ones.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MvrReportRowDeleted(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
        ''' <summary>
        ''' Raised while the row's values can still be read, before it is marked deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MvrReportRowDeleting(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
    End Class
    Partial Public Class MvrReportRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Typed owning table, stored by the constructor so each property can reach its cached
        ''' column.
        ''' </summary>
        Private tableMvrReport As MvrReportDataTable
        ''' <summary>
        ''' The base constructor sets Me.Table from the builder, so the cast here gives the
        ''' MvrReportDataTable that created the row.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMvrReport = CType(Me.Table,MvrReportDataTable)
        End Sub
        ''' <summary>
        ''' Returns the id cell as a Long. A DBNull cell cannot be cast, so guard with IsidNull on
        ''' rows that may lack an id.
        ''' </summary>
        Public Property id() As Long
            Get
                Return CType(Me(Me.tableMvrReport.idColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableMvrReport.idColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' True for a new row until id is assigned, and after SetidNull.
        ''' </summary>
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.idColumn)
        End Function
        ''' <summary>
        ''' Puts DBNull in the id cell. Later reads of id fail until a value is set again.
        ''' </summary>
        Public Sub SetidNull()
            Me(Me.tableMvrReport.idColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Casts the AbstractDate cell to Date. On DBNull the cast fails, so IsAbstractDateNull
        ''' must be checked first.
        ''' </summary>
        Public Property AbstractDate() As Date
            Get
                Return CType(Me(Me.tableMvrReport.AbstractDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMvrReport.AbstractDateColumn) = value
            End Set
        End Property
        Public Function IsAbstractDateNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.AbstractDateColumn)
        End Function
        Public Sub SetAbstractDateNull()
            Me(Me.tableMvrReport.AbstractDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' BirthDate follows the same rule: a real Date reads back unchanged, and DBNull must be
        ''' checked with IsBirthDateNull.
        ''' </summary>
        Public Property BirthDate() As Date
            Get
                Return CType(Me(Me.tableMvrReport.BirthDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMvrReport.BirthDateColumn) = value
            End Set
        End Property
        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.BirthDateColumn)
        End Function
        Public Sub SetBirthDateNull()
            Me(Me.tableMvrReport.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' An empty string is a real value. IsCityNull is True only for DBNull, not for "".
        ''' </summary>
        Public Property City() As String
            Get
                Return CType(Me(Me.tableMvrReport.CityColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.CityColumn) = value
            End Set
        End Property
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.CityColumn)
        End Function
        Public Sub SetCityNull()
            Me(Me.tableMvrReport.CityColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ClientId() As String
            Get
                Return CType(Me(Me.tableMvrReport.ClientIdColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ClientIdColumn) = value
            End Set
        End Property
        Public Function IsClientIdNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ClientIdColumn)
        End Function
        Public Sub SetClientIdNull()
            Me(Me.tableMvrReport.ClientIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ClientName() As String
            Get
                Return CType(Me(Me.tableMvrReport.ClientNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ClientNameColumn) = value
            End Set
        End Property
        Public Function IsClientNameNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ClientNameColumn)
        End Function
        Public Sub SetClientNameNull()
            Me(Me.tableMvrReport.ClientNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ClientRiskCategory() As String
            Get
                Return CType(Me(Me.tableMvrReport.ClientRiskCategoryColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ClientRiskCategoryColumn) = value
            End Set
        End Property
        Public Function IsClientRiskCategoryNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ClientRiskCategoryColumn)
        End Function
        Public Sub SetClientRiskCategoryNull()
            Me(Me.tableMvrReport.ClientRiskCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Returns the Double cell. For example, a stored 3.75 reads back as 3.75, and DBNull fails
        ''' the cast.
        ''' </summary>
        Public Property ClientRiskPoints() As Double
            Get
                Return CType(Me(Me.tableMvrReport.ClientRiskPointsColumn),Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableMvrReport.ClientRiskPointsColumn) = value
            End Set
        End Property
        Public Function IsClientRiskPointsNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ClientRiskPointsColumn)
        End Function
        Public Sub SetClientRiskPointsNull()
            Me(Me.tableMvrReport.ClientRiskPointsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' contractId is a Long. Assigning an Integer widens it, so 42 is stored as the Long 42.
        ''' </summary>
        Public Property contractId() As Long
            Get
                Return CType(Me(Me.tableMvrReport.contractIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableMvrReport.contractIdColumn) = value
            End Set
        End Property
        Public Function IscontractIdNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.contractIdColumn)
        End Function
        Public Sub SetcontractIdNull()
            Me(Me.tableMvrReport.contractIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property DivisionName() As String
            Get
                Return CType(Me(Me.tableMvrReport.DivisionNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.DivisionNameColumn) = value
            End Set
        End Property
        Public Function IsDivisionNameNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.DivisionNameColumn)
        End Function
        Public Sub SetDivisionNameNull()
            Me(Me.tableMvrReport.DivisionNameColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' A DoNotBill cell can be True, False or DBNull. Only the first two can be read here, so
        ''' test IsDoNotBillNull to tell an unset flag from False.
        ''' </summary>
        Public Property DoNotBill() As Boolean
            Get
                Return CType(Me(Me.tableMvrReport.DoNotBillColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMvrReport.DoNotBillColumn) = value
            End Set
        End Property
        Public Function IsDoNotBillNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.DoNotBillColumn)
        End Function
        Public Sub SetDoNotBillNull()
            Me(Me.tableMvrReport.DoNotBillColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' driverId is another Long identifier column. It reads like id and fails the same way on
        ''' DBNull.
        ''' </summary>
        Public Property driverId() As Long
            Get
                Return CType(Me(Me.tableMvrReport.driverIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableMvrReport.driverIdColumn) = value
            End Set
        End Property
        Public Function IsdriverIdNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.driverIdColumn)
        End Function
        Public Sub SetdriverIdNull()
            Me(Me.tableMvrReport.driverIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property DriverReferenceNumber() As String
            Get
                Return CType(Me(Me.tableMvrReport.DriverReferenceNumberColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.DriverReferenceNumberColumn) = value
            End Set
        End Property
        Public Function IsDriverReferenceNumberNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.DriverReferenceNumberColumn)
        End Function
        Public Sub SetDriverReferenceNumberNull()
            Me(Me.tableMvrReport.DriverReferenceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Gets or sets the text exactly as stored. This class does no parsing of it.
        ''' </summary>
        Public Property EnvocUnparseOrderData() As String
            Get
                Return CType(Me(Me.tableMvrReport.EnvocUnparseOrderDataColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.EnvocUnparseOrderDataColumn) = value
            End Set
        End Property
        Public Function IsEnvocUnparseOrderDataNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.EnvocUnparseOrderDataColumn)
        End Function
        Public Sub SetEnvocUnparseOrderDataNull()
            Me(Me.tableMvrReport.EnvocUnparseOrderDataColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' ErrorCode and ErrorDescription are independent String cells. Setting one leaves the
        ''' other as it was.
        ''' </summary>
        Public Property ErrorCode() As String
            Get
                Return CType(Me(Me.tableMvrReport.ErrorCodeColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ErrorCodeColumn) = value
            End Set
        End Property
        Public Function IsErrorCodeNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ErrorCodeColumn)
        End Function
        Public Sub SetErrorCodeNull()
            Me(Me.tableMvrReport.ErrorCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ErrorDescription() As String
            Get
                Return CType(Me(Me.tableMvrReport.ErrorDescriptionColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ErrorDescriptionColumn) = value
            End Set
        End Property
        Public Function IsErrorDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ErrorDescriptionColumn)
        End Function
        Public Sub SetErrorDescriptionNull()
            Me(Me.tableMvrReport.ErrorDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ExternalReference() As String
            Get
                Return CType(Me(Me.tableMvrReport.ExternalReferenceColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ExternalReferenceColumn) = value
            End Set
        End Property
        Public Function IsExternalReferenceNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ExternalReferenceColumn)
        End Function
        Public Sub SetExternalReferenceNull()
            Me(Me.tableMvrReport.ExternalReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property EyeColor() As String
            Get
                Return CType(Me(Me.tableMvrReport.EyeColorColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.EyeColorColumn) = value
            End Set
        End Property
        Public Function IsEyeColorNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.EyeColorColumn)
        End Function
        Public Sub SetEyeColorNull()
            Me(Me.tableMvrReport.EyeColorColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property FirstName() As String
            Get
                Return CType(Me(Me.tableMvrReport.FirstNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.FirstNameColumn) = value
            End Set
        End Property
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.FirstNameColumn)
        End Function
        Public Sub SetFirstNameNull()
            Me(Me.tableMvrReport.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tableMvrReport.GenderColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.GenderColumn) = value
            End Set
        End Property
        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.GenderColumn)
        End Function
        Public Sub SetGenderNull()
            Me(Me.tableMvrReport.GenderColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Returns Height as stored text. No numeric conversion happens in this class.
        ''' </summary>
        Public Property Height() As String
            Get
                Return CType(Me(Me.tableMvrReport.HeightColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.HeightColumn) = value
            End Set
        End Property
        Public Function IsHeightNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.HeightColumn)
        End Function
        Public Sub SetHeightNull()
            Me(Me.tableMvrReport.HeightColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property LastName() As String
            Get
                Return CType(Me(Me.tableMvrReport.LastNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.LastNameColumn) = value
            End Set
        End Property
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.LastNameColumn)
        End Function
        Public Sub SetLastNameNull()
            Me(Me.tableMvrReport.LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property LicenseNumber() As String
            Get
                Return CType(Me(Me.tableMvrReport.LicenseNumberColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.LicenseNumberColumn) = value
            End Set
        End Property
        Public Function IsLicenseNumberNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.LicenseNumberColumn)
        End Function
        Public Sub SetLicenseNumberNull()
            Me(Me.tableMvrReport.LicenseNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property LicenseState() As String
            Get
                Return CType(Me(Me.tableMvrReport.LicenseStateColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.LicenseStateColumn) = value
            End Set
        End Property
        Public Function IsLicenseStateNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.LicenseStateColumn)
        End Function
        Public Sub SetLicenseStateNull()
            Me(Me.tableMvrReport.LicenseStateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property MiddleName() As String
            Get
                Return CType(Me(Me.tableMvrReport.MiddleNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.MiddleNameColumn) = value
            End Set
        End Property
        Public Function IsMiddleNameNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.MiddleNameColumn)
        End Function
        Public Sub SetMiddleNameNull()
            Me(Me.tableMvrReport.MiddleNameColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' NeedsBilled is read as a Boolean. A fresh row holds DBNull here, so IsNeedsBilledNull
        ''' separates an unset flag from False.
        ''' </summary>
        Public Property NeedsBilled() As Boolean
            Get
                Return CType(Me(Me.tableMvrReport.NeedsBilledColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMvrReport.NeedsBilledColumn) = value
            End Set
        End Property
        Public Function IsNeedsBilledNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.NeedsBilledColumn)
        End Function
        Public Sub SetNeedsBilledNull()
            Me(Me.tableMvrReport.NeedsBilledColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property NeedsDriverDoc() As Boolean
            Get
                Return CType(Me(Me.tableMvrReport.NeedsDriverDocColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMvrReport.NeedsDriverDocColumn) = value
            End Set
        End Property
        Public Function IsNeedsDriverDocNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.NeedsDriverDocColumn)
        End Function
        Public Sub SetNeedsDriverDocNull()
            Me(Me.tableMvrReport.NeedsDriverDocColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' NeedsNotificationEmail and NeedsReportEmail are separate flags. Setting one does not
        ''' change the other.
        ''' </summary>
        Public Property NeedsNotificationEmail() As Boolean
            Get
                Return CType(Me(Me.tableMvrReport.NeedsNotificationEmailColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMvrReport.NeedsNotificationEmailColumn) = value
            End Set
        End Property
        Public Function IsNeedsNotificationEmailNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.NeedsNotificationEmailColumn)
        End Function
        Public Sub SetNeedsNotificationEmailNull()
            Me(Me.tableMvrReport.NeedsNotificationEmailColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property NeedsReportEmail() As Boolean
            Get
                Return CType(Me(Me.tableMvrReport.NeedsReportEmailColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMvrReport.NeedsReportEmailColumn) = value
            End Set
        End Property
        Public Function IsNeedsReportEmailNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.NeedsReportEmailColumn)
        End Function
        Public Sub SetNeedsReportEmailNull()
            Me(Me.tableMvrReport.NeedsReportEmailColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property PostalCode() As String
            Get
                Return CType(Me(Me.tableMvrReport.PostalCodeColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.PostalCodeColumn) = value
            End Set
        End Property
        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.PostalCodeColumn)
        End Function
        Public Sub SetPostalCodeNull()
            Me(Me.tableMvrReport.PostalCodeColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' preEmpID is a Long, set and read like the other identifier columns. The cast fails on
        ''' DBNull.
        ''' </summary>
        Public Property preEmpID() As Long
            Get
                Return CType(Me(Me.tableMvrReport.preEmpIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableMvrReport.preEmpIDColumn) = value
            End Set
        End Property
        Public Function IspreEmpIDNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.preEmpIDColumn)
        End Function
        Public Sub SetpreEmpIDNull()
            Me(Me.tableMvrReport.preEmpIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' receivedDate returns a Date. Guard with IsreceivedDateNull on rows that may not have
        ''' one.
        ''' </summary>
        Public Property receivedDate() As Date
            Get
                Return CType(Me(Me.tableMvrReport.receivedDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMvrReport.receivedDateColumn) = value
            End Set
        End Property
        Public Function IsreceivedDateNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.receivedDateColumn)
        End Function
        Public Sub SetreceivedDateNull()
            Me(Me.tableMvrReport.receivedDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' reportId is a Long column. It shares its name with reportId columns in several
        ''' SuperVision tables, but each table has its own column object.
        ''' </summary>
        Public Property reportId() As Long
            Get
                Return CType(Me(Me.tableMvrReport.reportIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableMvrReport.reportIdColumn) = value
            End Set
        End Property
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableMvrReport.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ReportSource() As String
            Get
                Return CType(Me(Me.tableMvrReport.ReportSourceColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.ReportSourceColumn) = value
            End Set
        End Property
        Public Function IsReportSourceNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.ReportSourceColumn)
        End Function
        Public Sub SetReportSourceNull()
            Me(Me.tableMvrReport.ReportSourceColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property RequestedBy() As String
            Get
                Return CType(Me(Me.tableMvrReport.RequestedByColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.RequestedByColumn) = value
            End Set
        End Property
        Public Function IsRequestedByNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.RequestedByColumn)
        End Function
        Public Sub SetRequestedByNull()
            Me(Me.tableMvrReport.RequestedByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Reads the State column, which is separate from LicenseState.
        ''' </summary>
        Public Property State() As String
            Get
                Return CType(Me(Me.tableMvrReport.StateColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.StateColumn) = value
            End Set
        End Property
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.StateColumn)
        End Function
        Public Sub SetStateNull()
            Me(Me.tableMvrReport.StateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property StreetAddress() As String
            Get
                Return CType(Me(Me.tableMvrReport.StreetAddressColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.StreetAddressColumn) = value
            End Set
        End Property
        Public Function IsStreetAddressNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.StreetAddressColumn)
        End Function
        Public Sub SetStreetAddressNull()
            Me(Me.tableMvrReport.StreetAddressColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Weight is text, like Height. "180" and "180 lb" are both stored as given.
        ''' </summary>
        Public Property Weight() As String
            Get
                Return CType(Me(Me.tableMvrReport.WeightColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.WeightColumn) = value
            End Set
        End Property
        Public Function IsWeightNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.WeightColumn)
        End Function
        Public Sub SetWeightNull()
            Me(Me.tableMvrReport.WeightColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Reads CustomerName, which is separate from ClientName. Each can be null while the other
        ''' holds a value.
        ''' </summary>
        Public Property CustomerName() As String
            Get
                Return CType(Me(Me.tableMvrReport.CustomerNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMvrReport.CustomerNameColumn) = value
            End Set
        End Property
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.CustomerNameColumn)
        End Function
        ''' <summary>
        ''' After this call, IsCustomerNameNull returns True, and the CustomerName getter fails
        ''' until a new value is assigned.
        ''' </summary>
        Public Sub SetCustomerNameNull()
            Me(Me.tableMvrReport.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class MvrReportRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action passed to MvrReport row event handlers, set once by the constructor.
        ''' </summary>
        Private eventRow As MvrReportRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Built by the MvrReportDataTable overrides from the base event's row and DataRowAction.
        ''' </summary>
        Public Sub New(ByVal row As MvrReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As MvrReportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Handler signature for the four MvrReport row events. The sender is the raising table.
    ''' </summary>
    Public Delegate Sub MvrReportRowChangeEventHandler(ByVal sender As Object, ByVal e As MvrReportRowChangeEvent)
    Partial Public Class SuperVision_AdditionalAlertAttributeDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_AdditionalAlertAttributeRow)
        ''' <summary>
        ''' Three cached columns: alertId is Long, and Text and Type are String.
        ''' </summary>
        Private columnalertId As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the table named SuperVision_AdditionalAlertAttribute. InitClass builds its
        ''' columns inside the BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_AdditionalAlertAttribute"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only the given table's name, then binds the three fields by name from this
        ''' instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' This column is spelled alertId in lower camel case. The alert table below has a
        ''' separately named AlertId column.
        ''' </summary>
        Public ReadOnly Property alertIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalertId
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        ''' <summary>
        ''' Includes rows marked Deleted until AcceptChanges removes them.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Returns the row at that position, cast to the typed row. An index outside 0 to Count - 1
        ''' throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_AdditionalAlertAttributeRow
            Get
                Return CType(Me.Rows(index),SuperVision_AdditionalAlertAttributeRow)
            End Get
        End Property
        Public Event SuperVision_AdditionalAlertAttributeRowChanging As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertAttributeRowChanged As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertAttributeRowDeleting As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertAttributeRowDeleted As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        ''' <summary>
        ''' Appends a row made by NewSuperVision_AdditionalAlertAttributeRow. Rows.Add refuses a row
        ''' that already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_AdditionalAlertAttributeRow(ByVal row As SuperVision_AdditionalAlertAttributeRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' The clone gets the schema without the rows. InitVars then rebinds the three fields to
        ''' the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_AdditionalAlertAttributeDataTable = CType(MyBase.Clone,SuperVision_AdditionalAlertAttributeDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_AdditionalAlertAttributeDataTable()
        End Function
        ''' <summary>
        ''' Finds alertId, Text and Type by name. These strings must match the names used in
        ''' InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnalertId = MyBase.Columns("alertId")
            Me.columnText = MyBase.Columns("Text")
            Me.columnType = MyBase.Columns("Type")
        End Sub
        ''' <summary>
        ''' alertId is Long, and Text and Type are String. All three allow DBNull, which is how a
        ''' new row starts.
        ''' </summary>
        Private Sub InitClass()
            Me.columnalertId = New Global.System.Data.DataColumn("alertId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalertId)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
        End Sub
        ''' <summary>
        ''' Returns a new detached row of this table. Its three cells are DBNull until assigned.
        ''' </summary>
        Public Function NewSuperVision_AdditionalAlertAttributeRow() As SuperVision_AdditionalAlertAttributeRow
            Return CType(Me.NewRow,SuperVision_AdditionalAlertAttributeRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_AdditionalAlertAttributeRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_AdditionalAlertAttributeRow)
        End Function
        ''' <summary>
        ''' The base RowChanged fires first, then the typed event with the row cast to
        ''' SuperVision_AdditionalAlertAttributeRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowChanged(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowChanging(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowDeleted(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowDeleting(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertAttributeRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Owning typed table, set in the constructor and used by each property to reach its
        ''' column.
        ''' </summary>
        Private tableSuperVision_AdditionalAlertAttribute As SuperVision_AdditionalAlertAttributeDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_AdditionalAlertAttribute = CType(Me.Table,SuperVision_AdditionalAlertAttributeDataTable)
        End Sub
        ''' <summary>
        ''' Returns alertId as a Long. Check IsalertIdNull first on rows that may not have it.
        ''' </summary>
        Public Property alertId() As Long
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn) = value
            End Set
        End Property
        Public Function IsalertIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn)
        End Function
        Public Sub SetalertIdNull()
            Me(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Text is a String cell. An empty string counts as a value, and only DBNull makes
        ''' IsTextNull True.
        ''' </summary>
        Public Property Text() As String
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlertAttribute.TextColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_AdditionalAlertAttribute.TextColumn) = value
            End Set
        End Property
        Public Function IsTextNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlertAttribute.TextColumn)
        End Function
        Public Sub SetTextNull()
            Me(Me.tableSuperVision_AdditionalAlertAttribute.TextColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The brackets are needed because Type is a Visual Basic keyword. Callers still write
        ''' row.Type.
        ''' </summary>
        Public Property [Type]() As String
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlertAttribute.TypeColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_AdditionalAlertAttribute.TypeColumn) = value
            End Set
        End Property
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlertAttribute.TypeColumn)
        End Function
        ''' <summary>
        ''' Clears the Type cell to DBNull. Reading Type afterwards fails until it is set again.
        ''' </summary>
        Public Sub SetTypeNull()
            Me(Me.tableSuperVision_AdditionalAlertAttribute.TypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertAttributeRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Event data for SuperVision_AdditionalAlertAttribute row events: the affected row and its
        ''' DataRowAction.
        ''' </summary>
        Private eventRow As SuperVision_AdditionalAlertAttributeRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_AdditionalAlertAttributeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_AdditionalAlertAttributeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_AdditionalAlertAttribute row events.
    ''' </summary>
    Public Delegate Sub SuperVision_AdditionalAlertAttributeRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_AdditionalAlertAttributeRowChangeEvent)
    Partial Public Class SuperVision_AdditionalAlertDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_AdditionalAlertRow)
        ''' <summary>
        ''' Ten cached columns. reportId, id and AlertId are three separate Long columns, RiskPoints
        ''' is Integer, and Date and AcknowledgementDate are Date.
        ''' </summary>
        Private columnreportId As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        Private columnAcknowledgedByFirstName As Global.System.Data.DataColumn
        Private columnAcknowledgedByLastName As Global.System.Data.DataColumn
        Private columnAcknowledgementDate As Global.System.Data.DataColumn
        Private columnAcknowledgementStatus As Global.System.Data.DataColumn
        Private columnAlertId As Global.System.Data.DataColumn
        Private columnDate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnRiskPoints As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_AdditionalAlert table, with its columns built by InitClass
        ''' inside the BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_AdditionalAlert"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes the name only, then binds the ten fields by name from this instance's own Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property AcknowledgedByFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgedByFirstName
            End Get
        End Property
        Public ReadOnly Property AcknowledgedByLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgedByLastName
            End Get
        End Property
        Public ReadOnly Property AcknowledgementDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgementDate
            End Get
        End Property
        Public ReadOnly Property AcknowledgementStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgementStatus
            End Get
        End Property
        ''' <summary>
        ''' AlertId here and id above are separate Long columns. Neither one is filled from the
        ''' other in this class.
        ''' </summary>
        Public ReadOnly Property AlertIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAlertId
            End Get
        End Property
        ''' <summary>
        ''' Accessor for the column named Date. The name clashes with the VB type keyword only at
        ''' the row level, where the property needs brackets.
        ''' </summary>
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property RiskPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRiskPoints
            End Get
        End Property
        ''' <summary>
        ''' Rows pending deletion are still counted until changes are accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Typed indexer: Rows(index) cast to SuperVision_AdditionalAlertRow. It throws for an
        ''' index of Count or above.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_AdditionalAlertRow
            Get
                Return CType(Me.Rows(index),SuperVision_AdditionalAlertRow)
            End Get
        End Property
        Public Event SuperVision_AdditionalAlertRowChanging As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertRowChanged As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertRowDeleting As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertRowDeleted As SuperVision_AdditionalAlertRowChangeEventHandler
        ''' <summary>
        ''' Adds a detached row created by NewSuperVision_AdditionalAlertRow.
        ''' </summary>
        Public Overloads Sub AddSuperVision_AdditionalAlertRow(ByVal row As SuperVision_AdditionalAlertRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' After the base clone copies the schema, InitVars points all ten fields at the clone's
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_AdditionalAlertDataTable = CType(MyBase.Clone,SuperVision_AdditionalAlertDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_AdditionalAlertDataTable()
        End Function
        ''' <summary>
        ''' Binds each field by the column name used in InitClass. A name that is not found leaves
        ''' its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnid = MyBase.Columns("id")
            Me.columnAcknowledgedByFirstName = MyBase.Columns("AcknowledgedByFirstName")
            Me.columnAcknowledgedByLastName = MyBase.Columns("AcknowledgedByLastName")
            Me.columnAcknowledgementDate = MyBase.Columns("AcknowledgementDate")
            Me.columnAcknowledgementStatus = MyBase.Columns("AcknowledgementStatus")
            Me.columnAlertId = MyBase.Columns("AlertId")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnRiskPoints = MyBase.Columns("RiskPoints")
        End Sub
        ''' <summary>
        ''' Fixes the types: reportId, id and AlertId are Long, AcknowledgementDate and Date are
        ''' Date, RiskPoints is Integer, and the rest are String. Every cell of a new row starts as
        ''' DBNull.
        ''' </summary>
        Private Sub InitClass()
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnAcknowledgedByFirstName = New Global.System.Data.DataColumn("AcknowledgedByFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgedByFirstName)
            Me.columnAcknowledgedByLastName = New Global.System.Data.DataColumn("AcknowledgedByLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgedByLastName)
            Me.columnAcknowledgementDate = New Global.System.Data.DataColumn("AcknowledgementDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgementDate)
            Me.columnAcknowledgementStatus = New Global.System.Data.DataColumn("AcknowledgementStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgementStatus)
            Me.columnAlertId = New Global.System.Data.DataColumn("AlertId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlertId)
            ' A column literally named Date, holding a System.Date value.
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            ' RiskPoints is Integer here, unlike the Double ClientRiskPoints of the MvrReport
            ' table, so only whole numbers fit.
            Me.columnRiskPoints = New Global.System.Data.DataColumn("RiskPoints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiskPoints)
        End Sub
        ''' <summary>
        ''' New detached alert row. All ten cells are DBNull until assigned.
        ''' </summary>
        Public Function NewSuperVision_AdditionalAlertRow() As SuperVision_AdditionalAlertRow
            Return CType(Me.NewRow,SuperVision_AdditionalAlertRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_AdditionalAlertRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_AdditionalAlertRow)
        End Function
        ''' <summary>
        ''' The typed Changed event follows the base one. The cast holds because NewRowFromBuilder
        ''' creates only this row type.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_AdditionalAlertRowChanged(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_AdditionalAlertRowChanging(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_AdditionalAlertRowDeleted(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_AdditionalAlertRowDeleting(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Owning typed table, captured at construction for column access.
        ''' </summary>
        Private tableSuperVision_AdditionalAlert As SuperVision_AdditionalAlertDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_AdditionalAlert = CType(Me.Table,SuperVision_AdditionalAlertDataTable)
        End Sub
        ''' <summary>
        ''' Returns reportId as a Long and fails on DBNull. IsreportIdNull tells the two cases
        ''' apart.
        ''' </summary>
        Public Property reportId() As Long
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.reportIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_AdditionalAlert.reportIdColumn) = value
            End Set
        End Property
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_AdditionalAlert.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property id() As Long
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.idColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_AdditionalAlert.idColumn) = value
            End Set
        End Property
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_AdditionalAlert.idColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' AcknowledgedByFirstName and AcknowledgedByLastName are separate cells. Either one may be
        ''' DBNull while the other is set.
        ''' </summary>
        Public Property AcknowledgedByFirstName() As String
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.AcknowledgedByFirstNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_AdditionalAlert.AcknowledgedByFirstNameColumn) = value
            End Set
        End Property
        Public Function IsAcknowledgedByFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.AcknowledgedByFirstNameColumn)
        End Function
        Public Sub SetAcknowledgedByFirstNameNull()
            Me(Me.tableSuperVision_AdditionalAlert.AcknowledgedByFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property AcknowledgedByLastName() As String
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.AcknowledgedByLastNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_AdditionalAlert.AcknowledgedByLastNameColumn) = value
            End Set
        End Property
        Public Function IsAcknowledgedByLastNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.AcknowledgedByLastNameColumn)
        End Function
        Public Sub SetAcknowledgedByLastNameNull()
            Me(Me.tableSuperVision_AdditionalAlert.AcknowledgedByLastNameColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Returns AcknowledgementDate as a Date. A row with no acknowledgement date holds DBNull
        ''' and must be checked with IsAcknowledgementDateNull first.
        ''' </summary>
        Public Property AcknowledgementDate() As Date
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.AcknowledgementDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSuperVision_AdditionalAlert.AcknowledgementDateColumn) = value
            End Set
        End Property
        Public Function IsAcknowledgementDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.AcknowledgementDateColumn)
        End Function
        Public Sub SetAcknowledgementDateNull()
            Me(Me.tableSuperVision_AdditionalAlert.AcknowledgementDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property AcknowledgementStatus() As String
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.AcknowledgementStatusColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_AdditionalAlert.AcknowledgementStatusColumn) = value
            End Set
        End Property
        Public Function IsAcknowledgementStatusNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.AcknowledgementStatusColumn)
        End Function
        Public Sub SetAcknowledgementStatusNull()
            Me(Me.tableSuperVision_AdditionalAlert.AcknowledgementStatusColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' AlertId is read as a Long. It is a different column from id, even though both are Long.
        ''' </summary>
        Public Property AlertId() As Long
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.AlertIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_AdditionalAlert.AlertIdColumn) = value
            End Set
        End Property
        Public Function IsAlertIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.AlertIdColumn)
        End Function
        Public Sub SetAlertIdNull()
            Me(Me.tableSuperVision_AdditionalAlert.AlertIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The brackets let the property use the keyword Date as its name. It returns the value of
        ''' the Date column.
        ''' </summary>
        Public Property [Date]() As Date
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.DateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSuperVision_AdditionalAlert.DateColumn) = value
            End Set
        End Property
        Public Function IsDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.DateColumn)
        End Function
        Public Sub SetDateNull()
            Me(Me.tableSuperVision_AdditionalAlert.DateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.DescriptionColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_AdditionalAlert.DescriptionColumn) = value
            End Set
        End Property
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.DescriptionColumn)
        End Function
        Public Sub SetDescriptionNull()
            Me(Me.tableSuperVision_AdditionalAlert.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Integer RiskPoints: storing 7 reads back as 7, and DBNull makes the cast fail.
        ''' </summary>
        Public Property RiskPoints() As Integer
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.RiskPointsColumn),Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSuperVision_AdditionalAlert.RiskPointsColumn) = value
            End Set
        End Property
        Public Function IsRiskPointsNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.RiskPointsColumn)
        End Function
        Public Sub SetRiskPointsNull()
            Me(Me.tableSuperVision_AdditionalAlert.RiskPointsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action carried by SuperVision_AdditionalAlert row events.
        ''' </summary>
        Private eventRow As SuperVision_AdditionalAlertRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_AdditionalAlertRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_AdditionalAlertRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_AdditionalAlert row events.
    ''' </summary>
    Public Delegate Sub SuperVision_AdditionalAlertRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_AdditionalAlertRowChangeEvent)
    Partial Public Class SuperVision_ClassDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_ClassRow)
        ''' <summary>
        ''' Eleven cached columns for SuperVision_Class. Code, Description, Type, Status,
        ''' Endorsements and Restrictions are String, the three dates are Date, and reportId and id
        ''' are Long.
        ''' </summary>
        Private columnCode As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnStatus As Global.System.Data.DataColumn
        Private columnIssueDate As Global.System.Data.DataColumn
        Private columnExpirationDate As Global.System.Data.DataColumn
        Private columnOriginalIssueDate As Global.System.Data.DataColumn
        ''' <summary>
        ''' Endorsements and Restrictions are single String cells here. The Endorsement and
        ''' Restriction tables further down hold Text rows with a Long classId, and nothing in this
        ''' class connects the two.
        ''' </summary>
        Private columnEndorsements As Global.System.Data.DataColumn
        Private columnRestrictions As Global.System.Data.DataColumn
        Private columnreportId As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_Class table. InitClass adds its eleven columns inside the
        ''' BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_Class"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only the name, then binds the eleven fields by name from this instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode
            End Get
        End Property
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        Public ReadOnly Property IssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueDate
            End Get
        End Property
        Public ReadOnly Property ExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationDate
            End Get
        End Property
        Public ReadOnly Property OriginalIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginalIssueDate
            End Get
        End Property
        Public ReadOnly Property EndorsementsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndorsements
            End Get
        End Property
        Public ReadOnly Property RestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictions
            End Get
        End Property
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        ''' <summary>
        ''' Counts rows in Rows, including any marked deleted that have not been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_ClassRow
            Get
                Return CType(Me.Rows(index),SuperVision_ClassRow)
            End Get
        End Property
        Public Event SuperVision_ClassRowChanging As SuperVision_ClassRowChangeEventHandler
        Public Event SuperVision_ClassRowChanged As SuperVision_ClassRowChangeEventHandler
        Public Event SuperVision_ClassRowDeleting As SuperVision_ClassRowChangeEventHandler
        Public Event SuperVision_ClassRowDeleted As SuperVision_ClassRowChangeEventHandler
        ''' <summary>
        ''' The row must come from NewSuperVision_ClassRow and must not already belong to a table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_ClassRow(ByVal row As SuperVision_ClassRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' The schema is copied and the data is not. InitVars rebinds the eleven fields to the
        ''' clone.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_ClassDataTable = CType(MyBase.Clone,SuperVision_ClassDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_ClassDataTable()
        End Function
        ''' <summary>
        ''' Looks up each column by the exact name InitClass gave it.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnCode = MyBase.Columns("Code")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnType = MyBase.Columns("Type")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnExpirationDate = MyBase.Columns("ExpirationDate")
            Me.columnOriginalIssueDate = MyBase.Columns("OriginalIssueDate")
            Me.columnEndorsements = MyBase.Columns("Endorsements")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnid = MyBase.Columns("id")
        End Sub
        ''' <summary>
        ''' The column order here sets the ordinals: Code is 0 and id, added last, is 10.
        ''' </summary>
        Private Sub InitClass()
            Me.columnCode = New Global.System.Data.DataColumn("Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            ' IssueDate, ExpirationDate and OriginalIssueDate are three independent Date columns.
            ' No ordering between them is enforced.
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnExpirationDate = New Global.System.Data.DataColumn("ExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationDate)
            Me.columnOriginalIssueDate = New Global.System.Data.DataColumn("OriginalIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalIssueDate)
            Me.columnEndorsements = New Global.System.Data.DataColumn("Endorsements", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndorsements)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        ''' <summary>
        ''' Creates a detached class row with every cell DBNull.
        ''' </summary>
        Public Function NewSuperVision_ClassRow() As SuperVision_ClassRow
            Return CType(Me.NewRow,SuperVision_ClassRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_ClassRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_ClassRow)
        End Function
        ''' <summary>
        ''' The base event runs first, then SuperVision_ClassRowChanged with the typed row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_ClassRowChanged(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_ClassRowChanging(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_ClassRowDeleted(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_ClassRowDeleting(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_ClassRow
        ''' <summary>
        ''' Me.Table is set by the base constructor, so the cast yields the
        ''' SuperVision_ClassDataTable that created the row.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_Class = CType(Me.Table,SuperVision_ClassDataTable)
        End Sub
        ''' <summary>
        ''' Returns reportId as a Long. The cast fails if the cell is DBNull.
        ''' </summary>
        Public Property reportId() As Long
            Get
                Return CType(Me(Me.tableSuperVision_Class.reportIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_Class.reportIdColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Returns id as a Long. Guard with IsidNull, because a new row's id is DBNull.
        ''' </summary>
        Public Property id() As Long
            Get
                Return CType(Me(Me.tableSuperVision_Class.idColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_Class.idColumn) = value
            End Set
        End Property
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Class.idColumn)
        End Function
        ''' <summary>
        ''' Sets id back to DBNull. The id getter then fails until a value is assigned.
        ''' </summary>
        Public Sub SetidNull()
            Me(Me.tableSuperVision_Class.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_ClassRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action for SuperVision_Class row events, fixed at construction.
        ''' </summary>
        Private eventRow As SuperVision_ClassRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_ClassRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_ClassRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_Class row events.
    ''' </summary>
    Public Delegate Sub SuperVision_ClassRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_ClassRowChangeEvent)
    Partial Public Class SuperVision_EndorsementDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_EndorsementRow)
        ''' <summary>
        ''' Three cached columns: classId and id are Long, and Text is String.
        ''' </summary>
        Private columnclassId As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_Endorsement table. Its columns come from InitClass inside the
        ''' BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_Endorsement"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Wraps by name only, then binds classId, Text and id from this instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' classId is one of two Long columns in this table, separate from id.
        ''' </summary>
        Public ReadOnly Property classIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassId
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        ''' <summary>
        ''' Deleted rows still count here until AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_EndorsementRow
            Get
                Return CType(Me.Rows(index),SuperVision_EndorsementRow)
            End Get
        End Property
        Public Event SuperVision_EndorsementRowChanging As SuperVision_EndorsementRowChangeEventHandler
        Public Event SuperVision_EndorsementRowChanged As SuperVision_EndorsementRowChangeEventHandler
        Public Event SuperVision_EndorsementRowDeleting As SuperVision_EndorsementRowChangeEventHandler
        Public Event SuperVision_EndorsementRowDeleted As SuperVision_EndorsementRowChangeEventHandler
        ''' <summary>
        ''' Appends a row made by NewSuperVision_EndorsementRow that has not joined any table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_EndorsementRow(ByVal row As SuperVision_EndorsementRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' After the schema copy, InitVars points the three fields at the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_EndorsementDataTable = CType(MyBase.Clone,SuperVision_EndorsementDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_EndorsementDataTable()
        End Function
        ''' <summary>
        ''' Binds the three fields by the names used in InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnclassId = MyBase.Columns("classId")
            Me.columnText = MyBase.Columns("Text")
            Me.columnid = MyBase.Columns("id")
        End Sub
        ''' <summary>
        ''' classId and id are Long and Text is String. No key or uniqueness is set, so duplicate
        ''' rows are accepted.
        ''' </summary>
        Private Sub InitClass()
            Me.columnclassId = New Global.System.Data.DataColumn("classId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassId)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        ''' <summary>
        ''' New detached endorsement row with DBNull cells.
        ''' </summary>
        Public Function NewSuperVision_EndorsementRow() As SuperVision_EndorsementRow
            Return CType(Me.NewRow,SuperVision_EndorsementRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_EndorsementRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_EndorsementRow)
        End Function
        ''' <summary>
        ''' The typed RowChanged fires after the base event, with the row cast to
        ''' SuperVision_EndorsementRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_EndorsementRowChanged(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_EndorsementRowChanging(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_EndorsementRowDeleted(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_EndorsementRowDeleting(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_EndorsementRow
        ''' <summary>
        ''' True while the id cell is DBNull, as on a new row that has not been given an id.
        ''' </summary>
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Endorsement.idColumn)
        End Function
        ''' <summary>
        ''' Sets the id cell back to DBNull.
        ''' </summary>
        Public Sub SetidNull()
            Me(Me.tableSuperVision_Endorsement.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_EndorsementRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Event data for SuperVision_Endorsement rows: the row and its action.
        ''' </summary>
        Private eventRow As SuperVision_EndorsementRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_EndorsementRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_EndorsementRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_Endorsement row events.
    ''' </summary>
    Public Delegate Sub SuperVision_EndorsementRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_EndorsementRowChangeEvent)
    Partial Public Class SuperVision_IncidentAttributeDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_IncidentAttributeRow)
        ''' <summary>
        ''' Three cached columns: Type and Text are String, and incidentId is Long. This table has
        ''' no id column of its own.
        ''' </summary>
        Private columnType As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnincidentId As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_IncidentAttribute table with the columns InitClass builds.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_IncidentAttribute"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only the name, then binds Type, Text and incidentId by name from this instance's
        ''' Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        ''' <summary>
        ''' Accessor for the Long incidentId column.
        ''' </summary>
        Public ReadOnly Property incidentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnincidentId
            End Get
        End Property
        ''' <summary>
        ''' Rows marked deleted are still counted until AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_IncidentAttributeRow
            Get
                Return CType(Me.Rows(index),SuperVision_IncidentAttributeRow)
            End Get
        End Property
        Public Event SuperVision_IncidentAttributeRowChanging As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Event SuperVision_IncidentAttributeRowChanged As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Event SuperVision_IncidentAttributeRowDeleting As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Event SuperVision_IncidentAttributeRowDeleted As SuperVision_IncidentAttributeRowChangeEventHandler
        ''' <summary>
        ''' Adds a row created by NewSuperVision_IncidentAttributeRow. A row that already belongs to
        ''' a table is refused.
        ''' </summary>
        Public Overloads Sub AddSuperVision_IncidentAttributeRow(ByVal row As SuperVision_IncidentAttributeRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' The schema is cloned without the rows. InitVars then rebinds the three fields to the
        ''' clone.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_IncidentAttributeDataTable = CType(MyBase.Clone,SuperVision_IncidentAttributeDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_IncidentAttributeDataTable()
        End Function
        ''' <summary>
        ''' Binds Type, Text and incidentId by name. A mismatch with InitClass leaves that field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnType = MyBase.Columns("Type")
            Me.columnText = MyBase.Columns("Text")
            Me.columnincidentId = MyBase.Columns("incidentId")
        End Sub
        ''' <summary>
        ''' Type is added first, so it is ordinal 0, and incidentId is ordinal 2. The two String
        ''' columns and the Long all allow DBNull.
        ''' </summary>
        Private Sub InitClass()
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnincidentId = New Global.System.Data.DataColumn("incidentId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnincidentId)
        End Sub
        ''' <summary>
        ''' Returns a detached attribute row with all cells DBNull.
        ''' </summary>
        Public Function NewSuperVision_IncidentAttributeRow() As SuperVision_IncidentAttributeRow
            Return CType(Me.NewRow,SuperVision_IncidentAttributeRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_IncidentAttributeRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_IncidentAttributeRow)
        End Function
        ''' <summary>
        ''' Base RowChanged first, then the typed SuperVision_IncidentAttributeRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_IncidentAttributeRowChanged(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_IncidentAttributeRowChanging(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_IncidentAttributeRowDeleted(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_IncidentAttributeRowDeleting(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentAttributeRow
        ''' <summary>
        ''' The cast takes the owning typed table from Me.Table, which the base constructor has
        ''' already set.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_IncidentAttribute = CType(Me.Table,SuperVision_IncidentAttributeDataTable)
        End Sub
        ''' <summary>
        ''' Returns incidentId as a Long. Check IsincidentIdNull first on rows that may not have it.
        ''' </summary>
        Public Property incidentId() As Long
            Get
                Return CType(Me(Me.tableSuperVision_IncidentAttribute.incidentIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_IncidentAttribute.incidentIdColumn) = value
            End Set
        End Property
        Public Function IsincidentIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_IncidentAttribute.incidentIdColumn)
        End Function
        ''' <summary>
        ''' Clears incidentId to DBNull. Reading incidentId then fails until it is set again.
        ''' </summary>
        Public Sub SetincidentIdNull()
            Me(Me.tableSuperVision_IncidentAttribute.incidentIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentAttributeRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action for SuperVision_IncidentAttribute row events.
        ''' </summary>
        Private eventRow As SuperVision_IncidentAttributeRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_IncidentAttributeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_IncidentAttributeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_IncidentAttribute row events.
    ''' </summary>
    Public Delegate Sub SuperVision_IncidentAttributeRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_IncidentAttributeRowChangeEvent)
    Partial Public Class SuperVision_IncidentDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_IncidentRow)
        ''' <summary>
        ''' Twelve cached columns. id and reportId are Long, ViolSusDate, ConvReinsDate and
        ''' AcknowledgementDate are Date, StatePoints is Integer, CommercialIncident is Boolean, and
        ''' the rest are String.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        Private columnreportId As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnViolSusDate As Global.System.Data.DataColumn
        Private columnConvReinsDate As Global.System.Data.DataColumn
        Private columnStateCode As Global.System.Data.DataColumn
        Private columnStateDescription As Global.System.Data.DataColumn
        ''' <summary>
        ''' Shares its name with the IncidentPoints StatePoints column, but each table owns a
        ''' separate DataColumn object.
        ''' </summary>
        Private columnStatePoints As Global.System.Data.DataColumn
        ''' <summary>
        ''' CommercialIncident is Boolean, so a cell is True, False or DBNull.
        ''' </summary>
        Private columnCommercialIncident As Global.System.Data.DataColumn
        Private columnAcknowledgementDate As Global.System.Data.DataColumn
        Private columnAcknowledgedByFirstName As Global.System.Data.DataColumn
        Private columnAcknowledgedByLastName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_Incident table. InitClass builds its columns inside the
        ''' BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_Incident"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes the name only, then binds the twelve fields by name from this instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        Public ReadOnly Property ViolSusDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViolSusDate
            End Get
        End Property
        Public ReadOnly Property ConvReinsDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConvReinsDate
            End Get
        End Property
        Public ReadOnly Property StateCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateCode
            End Get
        End Property
        Public ReadOnly Property StateDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateDescription
            End Get
        End Property
        Public ReadOnly Property StatePointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatePoints
            End Get
        End Property
        Public ReadOnly Property CommercialIncidentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommercialIncident
            End Get
        End Property
        Public ReadOnly Property AcknowledgementDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgementDate
            End Get
        End Property
        Public ReadOnly Property AcknowledgedByFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgedByFirstName
            End Get
        End Property
        Public ReadOnly Property AcknowledgedByLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgedByLastName
            End Get
        End Property
        ''' <summary>
        ''' Counts all rows in Rows, including deleted ones that have not been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_IncidentRow
            Get
                Return CType(Me.Rows(index),SuperVision_IncidentRow)
            End Get
        End Property
        Public Event SuperVision_IncidentRowChanging As SuperVision_IncidentRowChangeEventHandler
        Public Event SuperVision_IncidentRowChanged As SuperVision_IncidentRowChangeEventHandler
        Public Event SuperVision_IncidentRowDeleting As SuperVision_IncidentRowChangeEventHandler
        Public Event SuperVision_IncidentRowDeleted As SuperVision_IncidentRowChangeEventHandler
        ''' <summary>
        ''' The row must come from NewSuperVision_IncidentRow and must not already be in a table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_IncidentRow(ByVal row As SuperVision_IncidentRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' After the base copies the schema, InitVars rebinds all twelve fields to the clone.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_IncidentDataTable = CType(MyBase.Clone,SuperVision_IncidentDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_IncidentDataTable()
        End Function
        ''' <summary>
        ''' Binds each field by the column names given in InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnType = MyBase.Columns("Type")
            Me.columnViolSusDate = MyBase.Columns("ViolSusDate")
            Me.columnConvReinsDate = MyBase.Columns("ConvReinsDate")
            Me.columnStateCode = MyBase.Columns("StateCode")
            Me.columnStateDescription = MyBase.Columns("StateDescription")
            Me.columnStatePoints = MyBase.Columns("StatePoints")
            Me.columnCommercialIncident = MyBase.Columns("CommercialIncident")
            Me.columnAcknowledgementDate = MyBase.Columns("AcknowledgementDate")
            Me.columnAcknowledgedByFirstName = MyBase.Columns("AcknowledgedByFirstName")
            Me.columnAcknowledgedByLastName = MyBase.Columns("AcknowledgedByLastName")
        End Sub
        ''' <summary>
        ''' The add order fixes the ordinals: id is 0 and AcknowledgedByLastName is 11. Every column
        ''' allows DBNull, and no key is set.
        ''' </summary>
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            ' ViolSusDate and ConvReinsDate are independent Date columns. No ordering between them
            ' is checked here.
            Me.columnViolSusDate = New Global.System.Data.DataColumn("ViolSusDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnViolSusDate)
            Me.columnConvReinsDate = New Global.System.Data.DataColumn("ConvReinsDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvReinsDate)
            Me.columnStateCode = New Global.System.Data.DataColumn("StateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateCode)
            Me.columnStateDescription = New Global.System.Data.DataColumn("StateDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateDescription)
            ' StatePoints is Integer, so only whole numbers are stored.
            Me.columnStatePoints = New Global.System.Data.DataColumn("StatePoints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatePoints)
            Me.columnCommercialIncident = New Global.System.Data.DataColumn("CommercialIncident", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommercialIncident)
            Me.columnAcknowledgementDate = New Global.System.Data.DataColumn("AcknowledgementDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgementDate)
            Me.columnAcknowledgedByFirstName = New Global.System.Data.DataColumn("AcknowledgedByFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgedByFirstName)
            Me.columnAcknowledgedByLastName = New Global.System.Data.DataColumn("AcknowledgedByLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgedByLastName)
        End Sub
        ''' <summary>
        ''' New detached incident row. All twelve cells are DBNull until set.
        ''' </summary>
        Public Function NewSuperVision_IncidentRow() As SuperVision_IncidentRow
            Return CType(Me.NewRow,SuperVision_IncidentRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_IncidentRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_IncidentRow)
        End Function
        ''' <summary>
        ''' The typed Changed event fires after the base one, with the row cast to
        ''' SuperVision_IncidentRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_IncidentRowChanged(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_IncidentRowChanging(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_IncidentRowDeleted(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_IncidentRowDeleting(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentRow
        ''' <summary>
        ''' IsidNull and the other Is...Null helpers below test for DBNull only. An empty string or
        ''' a zero is treated as a value.
        ''' </summary>
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_Incident.idColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' A new incident row has no reportId until one is assigned, so this returns True until
        ''' then.
        ''' </summary>
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_Incident.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.TypeColumn)
        End Function
        Public Sub SetTypeNull()
            Me(Me.tableSuperVision_Incident.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' ViolSusDate is DBNull until a date is assigned.
        ''' </summary>
        Public Function IsViolSusDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.ViolSusDateColumn)
        End Function
        Public Sub SetViolSusDateNull()
            Me(Me.tableSuperVision_Incident.ViolSusDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsConvReinsDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.ConvReinsDateColumn)
        End Function
        Public Sub SetConvReinsDateNull()
            Me(Me.tableSuperVision_Incident.ConvReinsDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStateCodeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.StateCodeColumn)
        End Function
        Public Sub SetStateCodeNull()
            Me(Me.tableSuperVision_Incident.StateCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStateDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.StateDescriptionColumn)
        End Function
        Public Sub SetStateDescriptionNull()
            Me(Me.tableSuperVision_Incident.StateDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' StatePoints is DBNull on a new row, which is different from 0 points.
        ''' </summary>
        Public Function IsStatePointsNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.StatePointsColumn)
        End Function
        Public Sub SetStatePointsNull()
            Me(Me.tableSuperVision_Incident.StatePointsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tells an unset CommercialIncident flag apart from an explicit False.
        ''' </summary>
        Public Function IsCommercialIncidentNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.CommercialIncidentColumn)
        End Function
        Public Sub SetCommercialIncidentNull()
            Me(Me.tableSuperVision_Incident.CommercialIncidentColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' True while the row has no AcknowledgementDate. It says nothing about the two
        ''' acknowledged-by name cells, which are checked separately.
        ''' </summary>
        Public Function IsAcknowledgementDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.AcknowledgementDateColumn)
        End Function
        Public Sub SetAcknowledgementDateNull()
            Me(Me.tableSuperVision_Incident.AcknowledgementDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsAcknowledgedByFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.AcknowledgedByFirstNameColumn)
        End Function
        Public Sub SetAcknowledgedByFirstNameNull()
            Me(Me.tableSuperVision_Incident.AcknowledgedByFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsAcknowledgedByLastNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.AcknowledgedByLastNameColumn)
        End Function
        ''' <summary>
        ''' Resets only the last-name cell. The first-name and date cells keep their values.
        ''' </summary>
        Public Sub SetAcknowledgedByLastNameNull()
            Me(Me.tableSuperVision_Incident.AcknowledgedByLastNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action for SuperVision_Incident row events, fixed at construction.
        ''' </summary>
        Private eventRow As SuperVision_IncidentRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_IncidentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_IncidentRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_Incident row events.
    ''' </summary>
    Public Delegate Sub SuperVision_IncidentRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_IncidentRowChangeEvent)
    Partial Public Class SuperVision_LicenseCommentDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_LicenseCommentRow)
        ''' <summary>
        ''' Three cached columns: reportId and id are Long, and Text is String.
        ''' </summary>
        Private columnreportId As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_LicenseComment table. InitClass adds its columns inside the
        ''' BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_LicenseComment"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only the name, then binds the three fields by name from this instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        ''' <summary>
        ''' Counts rows marked deleted until changes are accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_LicenseCommentRow
            Get
                Return CType(Me.Rows(index),SuperVision_LicenseCommentRow)
            End Get
        End Property
        Public Event SuperVision_LicenseCommentRowChanging As SuperVision_LicenseCommentRowChangeEventHandler
        Public Event SuperVision_LicenseCommentRowChanged As SuperVision_LicenseCommentRowChangeEventHandler
        Public Event SuperVision_LicenseCommentRowDeleting As SuperVision_LicenseCommentRowChangeEventHandler
        Public Event SuperVision_LicenseCommentRowDeleted As SuperVision_LicenseCommentRowChangeEventHandler
        ''' <summary>
        ''' Adds a row from NewSuperVision_LicenseCommentRow that is not yet in any table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_LicenseCommentRow(ByVal row As SuperVision_LicenseCommentRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' The schema is cloned and the data is not. InitVars then rebinds the three fields.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_LicenseCommentDataTable = CType(MyBase.Clone,SuperVision_LicenseCommentDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_LicenseCommentDataTable()
        End Function
        ''' <summary>
        ''' Binds reportId, Text and id by the names used in InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnText = MyBase.Columns("Text")
            Me.columnid = MyBase.Columns("id")
        End Sub
        ''' <summary>
        ''' Two Long columns and one String column, all allowing DBNull and with no key, so several
        ''' comments can share a reportId.
        ''' </summary>
        Private Sub InitClass()
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        ''' <summary>
        ''' Returns a detached comment row with all cells DBNull.
        ''' </summary>
        Public Function NewSuperVision_LicenseCommentRow() As SuperVision_LicenseCommentRow
            Return CType(Me.NewRow,SuperVision_LicenseCommentRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_LicenseCommentRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_LicenseCommentRow)
        End Function
        ''' <summary>
        ''' The base RowChanged runs before the typed SuperVision_LicenseCommentRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_LicenseCommentRowChanged(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_LicenseCommentRowChanging(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_LicenseCommentRowDeleted(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_LicenseCommentRowDeleting(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_LicenseCommentRow
        ''' <summary>
        ''' True until reportId is given a value, or after SetreportIdNull.
        ''' </summary>
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_LicenseComment.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_LicenseComment.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Only DBNull counts as null here. An empty comment string does not.
        ''' </summary>
        Public Function IsTextNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_LicenseComment.TextColumn)
        End Function
        Public Sub SetTextNull()
            Me(Me.tableSuperVision_LicenseComment.TextColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_LicenseComment.idColumn)
        End Function
        ''' <summary>
        ''' Returns id to DBNull.
        ''' </summary>
        Public Sub SetidNull()
            Me(Me.tableSuperVision_LicenseComment.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_LicenseCommentRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action passed to SuperVision_LicenseComment row event handlers.
        ''' </summary>
        Private eventRow As SuperVision_LicenseCommentRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_LicenseCommentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_LicenseCommentRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_LicenseComment row events.
    ''' </summary>
    Public Delegate Sub SuperVision_LicenseCommentRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_LicenseCommentRowChangeEvent)
    Partial Public Class SuperVision_MedicalCertificateDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_MedicalCertificateRow)
        ''' <summary>
        ''' Twenty-seven cached columns for SuperVision_MedicalCertificate. reportId is the only
        ''' Long. The table has many Date columns for issue, expiry and record dates, and the rest
        ''' are String.
        ''' </summary>
        Private columnreportId As Global.System.Data.DataColumn
        Private columnExpirationDate As Global.System.Data.DataColumn
        Private columnStatus As Global.System.Data.DataColumn
        ''' <summary>
        ''' SelfCertificate is a String column, separate from the Date column SelfCertifDate.
        ''' </summary>
        Private columnSelfCertificate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnIssueDate As Global.System.Data.DataColumn
        Private columnSelfCertifDate As Global.System.Data.DataColumn
        Private columnCommercialType As Global.System.Data.DataColumn
        Private columnDateOnRecord As Global.System.Data.DataColumn
        Private columnLocation As Global.System.Data.DataColumn
        Private columnVarianceIssueDate As Global.System.Data.DataColumn
        Private columnVarianceExpDate As Global.System.Data.DataColumn
        Private columnVarianceRescindedDate As Global.System.Data.DataColumn
        Private columnWaiverIssueDate As Global.System.Data.DataColumn
        Private columnWaiverExpDate As Global.System.Data.DataColumn
        Private columnSkillPerfEvalIssueDate As Global.System.Data.DataColumn
        Private columnSkillPerfEvalExpDate As Global.System.Data.DataColumn
        Private columnRestrictions As Global.System.Data.DataColumn
        ''' <summary>
        ''' MedicalCertificateSourceID is a String column, not a number like the Long identifier
        ''' columns of the other tables.
        ''' </summary>
        Private columnMedicalCertificateSourceID As Global.System.Data.DataColumn
        Private columnExaminerFirstName As Global.System.Data.DataColumn
        Private columnExaminerMiddleName As Global.System.Data.DataColumn
        Private columnExaminerLastName As Global.System.Data.DataColumn
        Private columnExaminerSuffix As Global.System.Data.DataColumn
        Private columnExaminerMDLicenseNo As Global.System.Data.DataColumn
        Private columnExaminerMDLicJurisd As Global.System.Data.DataColumn
        Private columnExaminerSpecialty As Global.System.Data.DataColumn
        Private columnExaminerMDRegistryNo As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_MedicalCertificate table. Its columns come from InitClass inside
        ''' the BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_MedicalCertificate"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Wraps by name only, then binds the twenty-seven fields by name from this instance's
        ''' Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property ExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationDate
            End Get
        End Property
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        Public ReadOnly Property SelfCertificateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfCertificate
            End Get
        End Property
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property IssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueDate
            End Get
        End Property
        Public ReadOnly Property SelfCertifDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfCertifDate
            End Get
        End Property
        Public ReadOnly Property CommercialTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommercialType
            End Get
        End Property
        Public ReadOnly Property DateOnRecordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOnRecord
            End Get
        End Property
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        Public ReadOnly Property VarianceIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVarianceIssueDate
            End Get
        End Property
        Public ReadOnly Property VarianceExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVarianceExpDate
            End Get
        End Property
        Public ReadOnly Property VarianceRescindedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVarianceRescindedDate
            End Get
        End Property
        Public ReadOnly Property WaiverIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaiverIssueDate
            End Get
        End Property
        Public ReadOnly Property WaiverExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaiverExpDate
            End Get
        End Property
        Public ReadOnly Property SkillPerfEvalIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkillPerfEvalIssueDate
            End Get
        End Property
        Public ReadOnly Property SkillPerfEvalExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkillPerfEvalExpDate
            End Get
        End Property
        Public ReadOnly Property RestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictions
            End Get
        End Property
        Public ReadOnly Property MedicalCertificateSourceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedicalCertificateSourceID
            End Get
        End Property
        Public ReadOnly Property ExaminerFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerFirstName
            End Get
        End Property
        Public ReadOnly Property ExaminerMiddleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMiddleName
            End Get
        End Property
        Public ReadOnly Property ExaminerLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerLastName
            End Get
        End Property
        Public ReadOnly Property ExaminerSuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerSuffix
            End Get
        End Property
        Public ReadOnly Property ExaminerMDLicenseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMDLicenseNo
            End Get
        End Property
        Public ReadOnly Property ExaminerMDLicJurisdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMDLicJurisd
            End Get
        End Property
        Public ReadOnly Property ExaminerSpecialtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerSpecialty
            End Get
        End Property
        Public ReadOnly Property ExaminerMDRegistryNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMDRegistryNo
            End Get
        End Property
        ''' <summary>
        ''' Rows marked deleted are still included until AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_MedicalCertificateRow
            Get
                Return CType(Me.Rows(index),SuperVision_MedicalCertificateRow)
            End Get
        End Property
        Public Event SuperVision_MedicalCertificateRowChanging As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Event SuperVision_MedicalCertificateRowChanged As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Event SuperVision_MedicalCertificateRowDeleting As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Event SuperVision_MedicalCertificateRowDeleted As SuperVision_MedicalCertificateRowChangeEventHandler
        ''' <summary>
        ''' Appends a row from NewSuperVision_MedicalCertificateRow that does not belong to any
        ''' table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_MedicalCertificateRow(ByVal row As SuperVision_MedicalCertificateRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' After the schema-only copy, InitVars points all twenty-seven fields at the clone's
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_MedicalCertificateDataTable = CType(MyBase.Clone,SuperVision_MedicalCertificateDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_MedicalCertificateDataTable()
        End Function
        ''' <summary>
        ''' Binds each field by name. The strings must match InitClass exactly, or that field stays
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnExpirationDate = MyBase.Columns("ExpirationDate")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnSelfCertificate = MyBase.Columns("SelfCertificate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnSelfCertifDate = MyBase.Columns("SelfCertifDate")
            Me.columnCommercialType = MyBase.Columns("CommercialType")
            Me.columnDateOnRecord = MyBase.Columns("DateOnRecord")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnVarianceIssueDate = MyBase.Columns("VarianceIssueDate")
            Me.columnVarianceExpDate = MyBase.Columns("VarianceExpDate")
            Me.columnVarianceRescindedDate = MyBase.Columns("VarianceRescindedDate")
            Me.columnWaiverIssueDate = MyBase.Columns("WaiverIssueDate")
            Me.columnWaiverExpDate = MyBase.Columns("WaiverExpDate")
            Me.columnSkillPerfEvalIssueDate = MyBase.Columns("SkillPerfEvalIssueDate")
            Me.columnSkillPerfEvalExpDate = MyBase.Columns("SkillPerfEvalExpDate")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnMedicalCertificateSourceID = MyBase.Columns("MedicalCertificateSourceID")
            Me.columnExaminerFirstName = MyBase.Columns("ExaminerFirstName")
            Me.columnExaminerMiddleName = MyBase.Columns("ExaminerMiddleName")
            Me.columnExaminerLastName = MyBase.Columns("ExaminerLastName")
            Me.columnExaminerSuffix = MyBase.Columns("ExaminerSuffix")
            Me.columnExaminerMDLicenseNo = MyBase.Columns("ExaminerMDLicenseNo")
            Me.columnExaminerMDLicJurisd = MyBase.Columns("ExaminerMDLicJurisd")
            Me.columnExaminerSpecialty = MyBase.Columns("ExaminerSpecialty")
            Me.columnExaminerMDRegistryNo = MyBase.Columns("ExaminerMDRegistryNo")
        End Sub
        ''' <summary>
        ''' Column types: reportId is Long. ExpirationDate, IssueDate, SelfCertifDate, DateOnRecord
        ''' and the Variance, Waiver and SkillPerfEval dates are Date. Every other column is String,
        ''' and all allow DBNull.
        ''' </summary>
        Private Sub InitClass()
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnExpirationDate = New Global.System.Data.DataColumn("ExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationDate)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnSelfCertificate = New Global.System.Data.DataColumn("SelfCertificate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfCertificate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnSelfCertifDate = New Global.System.Data.DataColumn("SelfCertifDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfCertifDate)
            Me.columnCommercialType = New Global.System.Data.DataColumn("CommercialType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommercialType)
            Me.columnDateOnRecord = New Global.System.Data.DataColumn("DateOnRecord", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOnRecord)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            ' The variance columns come as issue, expiry and rescinded dates, each one
            ' independent. No rule ties their order together here.
            Me.columnVarianceIssueDate = New Global.System.Data.DataColumn("VarianceIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVarianceIssueDate)
            Me.columnVarianceExpDate = New Global.System.Data.DataColumn("VarianceExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVarianceExpDate)
            Me.columnVarianceRescindedDate = New Global.System.Data.DataColumn("VarianceRescindedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVarianceRescindedDate)
            Me.columnWaiverIssueDate = New Global.System.Data.DataColumn("WaiverIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaiverIssueDate)
            Me.columnWaiverExpDate = New Global.System.Data.DataColumn("WaiverExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaiverExpDate)
            Me.columnSkillPerfEvalIssueDate = New Global.System.Data.DataColumn("SkillPerfEvalIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkillPerfEvalIssueDate)
            Me.columnSkillPerfEvalExpDate = New Global.System.Data.DataColumn("SkillPerfEvalExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkillPerfEvalExpDate)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            ' MedicalCertificateSourceID is defined as String, so leading zeros or letters are
            ' kept as given.
            Me.columnMedicalCertificateSourceID = New Global.System.Data.DataColumn("MedicalCertificateSourceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalCertificateSourceID)
            Me.columnExaminerFirstName = New Global.System.Data.DataColumn("ExaminerFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerFirstName)
            Me.columnExaminerMiddleName = New Global.System.Data.DataColumn("ExaminerMiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMiddleName)
            Me.columnExaminerLastName = New Global.System.Data.DataColumn("ExaminerLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerLastName)
            Me.columnExaminerSuffix = New Global.System.Data.DataColumn("ExaminerSuffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerSuffix)
            ' The Examiner... columns are all String and are added in a block, ending with
            ' ExaminerMDRegistryNo as the last ordinal.
            Me.columnExaminerMDLicenseNo = New Global.System.Data.DataColumn("ExaminerMDLicenseNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMDLicenseNo)
            Me.columnExaminerMDLicJurisd = New Global.System.Data.DataColumn("ExaminerMDLicJurisd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMDLicJurisd)
            Me.columnExaminerSpecialty = New Global.System.Data.DataColumn("ExaminerSpecialty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerSpecialty)
            Me.columnExaminerMDRegistryNo = New Global.System.Data.DataColumn("ExaminerMDRegistryNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMDRegistryNo)
        End Sub
        ''' <summary>
        ''' New detached certificate row. Every cell is DBNull until assigned.
        ''' </summary>
        Public Function NewSuperVision_MedicalCertificateRow() As SuperVision_MedicalCertificateRow
            Return CType(Me.NewRow,SuperVision_MedicalCertificateRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_MedicalCertificateRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_MedicalCertificateRow)
        End Function
        ''' <summary>
        ''' The typed Changed event follows the base event, with the row cast to
        ''' SuperVision_MedicalCertificateRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_MedicalCertificateRowChanged(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_MedicalCertificateRowChanging(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_MedicalCertificateRowDeleted(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_MedicalCertificateRowDeleting(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_MedicalCertificateRow
        ''' <summary>
        ''' True while reportId is DBNull, as on a new row that has not been linked to a report.
        ''' </summary>
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_MedicalCertificate.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' ExpirationDate is DBNull until a date is set. DBNull is the only case that returns True.
        ''' </summary>
        Public Function IsExpirationDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExpirationDateColumn)
        End Function
        Public Sub SetExpirationDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExpirationDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.StatusColumn)
        End Function
        Public Sub SetStatusNull()
            Me(Me.tableSuperVision_MedicalCertificate.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests the String SelfCertificate cell, not the SelfCertifDate Date cell.
        ''' </summary>
        Public Function IsSelfCertificateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SelfCertificateColumn)
        End Function
        Public Sub SetSelfCertificateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SelfCertificateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.DescriptionColumn)
        End Function
        Public Sub SetDescriptionNull()
            Me(Me.tableSuperVision_MedicalCertificate.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.IssueDateColumn)
        End Function
        Public Sub SetIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.IssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests the Date column SelfCertifDate.
        ''' </summary>
        Public Function IsSelfCertifDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SelfCertifDateColumn)
        End Function
        Public Sub SetSelfCertifDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SelfCertifDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCommercialTypeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.CommercialTypeColumn)
        End Function
        Public Sub SetCommercialTypeNull()
            Me(Me.tableSuperVision_MedicalCertificate.CommercialTypeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDateOnRecordNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.DateOnRecordColumn)
        End Function
        Public Sub SetDateOnRecordNull()
            Me(Me.tableSuperVision_MedicalCertificate.DateOnRecordColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableSuperVision_MedicalCertificate.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsVarianceIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.VarianceIssueDateColumn)
        End Function
        Public Sub SetVarianceIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.VarianceIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsVarianceExpDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.VarianceExpDateColumn)
        End Function
        Public Sub SetVarianceExpDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.VarianceExpDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' VarianceRescindedDate is null on any row that has not been given that date.
        ''' </summary>
        Public Function IsVarianceRescindedDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.VarianceRescindedDateColumn)
        End Function
        Public Sub SetVarianceRescindedDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.VarianceRescindedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsWaiverIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.WaiverIssueDateColumn)
        End Function
        Public Sub SetWaiverIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.WaiverIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsWaiverExpDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.WaiverExpDateColumn)
        End Function
        Public Sub SetWaiverExpDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.WaiverExpDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSkillPerfEvalIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalIssueDateColumn)
        End Function
        Public Sub SetSkillPerfEvalIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSkillPerfEvalExpDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalExpDateColumn)
        End Function
        Public Sub SetSkillPerfEvalExpDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalExpDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRestrictionsNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.RestrictionsColumn)
        End Function
        Public Sub SetRestrictionsNull()
            Me(Me.tableSuperVision_MedicalCertificate.RestrictionsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' An empty source ID string is a value. Only DBNull makes this True.
        ''' </summary>
        Public Function IsMedicalCertificateSourceIDNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.MedicalCertificateSourceIDColumn)
        End Function
        Public Sub SetMedicalCertificateSourceIDNull()
            Me(Me.tableSuperVision_MedicalCertificate.MedicalCertificateSourceIDColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerFirstNameColumn)
        End Function
        Public Sub SetExaminerFirstNameNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMiddleNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMiddleNameColumn)
        End Function
        Public Sub SetExaminerMiddleNameNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMiddleNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerLastNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerLastNameColumn)
        End Function
        Public Sub SetExaminerLastNameNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerLastNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerSuffixNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerSuffixColumn)
        End Function
        Public Sub SetExaminerSuffixNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerSuffixColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMDLicenseNoNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicenseNoColumn)
        End Function
        Public Sub SetExaminerMDLicenseNoNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicenseNoColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMDLicJurisdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicJurisdColumn)
        End Function
        Public Sub SetExaminerMDLicJurisdNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicJurisdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerSpecialtyNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerSpecialtyColumn)
        End Function
        Public Sub SetExaminerSpecialtyNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerSpecialtyColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMDRegistryNoNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMDRegistryNoColumn)
        End Function
        Public Sub SetExaminerMDRegistryNoNull()
            ' Clears ExaminerMDRegistryNo to DBNull and leaves the other examiner cells as they
            ' are.
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDRegistryNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_MedicalCertificateRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action carried by SuperVision_MedicalCertificate row events.
        ''' </summary>
        Private eventRow As SuperVision_MedicalCertificateRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_MedicalCertificateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_MedicalCertificateRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_MedicalCertificate row events.
    ''' </summary>
    Public Delegate Sub SuperVision_MedicalCertificateRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_MedicalCertificateRowChangeEvent)
    Partial Public Class SuperVision_RestrictionDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_RestrictionRow)
        ''' <summary>
        ''' Two cached columns: classId is Long and Text is String. This table has no id column.
        ''' </summary>
        Private columnclassId As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the SuperVision_Restriction table. InitClass adds its two columns inside the
        ''' BeginInit/EndInit bracket.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SuperVision_Restriction"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only the name, then binds classId and Text by name from this instance's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property classIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassId
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        ''' <summary>
        ''' Rows marked deleted count until AcceptChanges removes them.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_RestrictionRow
            Get
                Return CType(Me.Rows(index),SuperVision_RestrictionRow)
            End Get
        End Property
        Public Event SuperVision_RestrictionRowChanging As SuperVision_RestrictionRowChangeEventHandler
        Public Event SuperVision_RestrictionRowChanged As SuperVision_RestrictionRowChangeEventHandler
        Public Event SuperVision_RestrictionRowDeleting As SuperVision_RestrictionRowChangeEventHandler
        Public Event SuperVision_RestrictionRowDeleted As SuperVision_RestrictionRowChangeEventHandler
        ''' <summary>
        ''' Adds a row from NewSuperVision_RestrictionRow that is not yet in any table.
        ''' </summary>
        Public Overloads Sub AddSuperVision_RestrictionRow(ByVal row As SuperVision_RestrictionRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Schema-only copy. InitVars then rebinds the two fields to the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_RestrictionDataTable = CType(MyBase.Clone,SuperVision_RestrictionDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_RestrictionDataTable()
        End Function
        ''' <summary>
        ''' Binds classId and Text by the names InitClass uses.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnclassId = MyBase.Columns("classId")
            Me.columnText = MyBase.Columns("Text")
        End Sub
        ''' <summary>
        ''' classId is Long and Text is String. There is no key, so two rows with the same classId
        ''' and Text are both kept.
        ''' </summary>
        Private Sub InitClass()
            Me.columnclassId = New Global.System.Data.DataColumn("classId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassId)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
        End Sub
        ''' <summary>
        ''' Returns a detached restriction row with both cells DBNull.
        ''' </summary>
        Public Function NewSuperVision_RestrictionRow() As SuperVision_RestrictionRow
            Return CType(Me.NewRow,SuperVision_RestrictionRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_RestrictionRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_RestrictionRow)
        End Function
        ''' <summary>
        ''' Base RowChanged first, then the typed SuperVision_RestrictionRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_RestrictionRowChanged(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_RestrictionRowChanging(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_RestrictionRowDeleted(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_RestrictionRowDeleting(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_RestrictionRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Owning typed table, stored by the constructor for column access.
        ''' </summary>
        Private tableSuperVision_Restriction As SuperVision_RestrictionDataTable
        ''' <summary>
        ''' The base constructor sets Me.Table from the builder, so this cast gives the
        ''' SuperVision_RestrictionDataTable that created the row.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_Restriction = CType(Me.Table,SuperVision_RestrictionDataTable)
        End Sub
        ''' <summary>
        ''' Returns classId as a Long. The cast fails on DBNull, so check IsclassIdNull on rows that
        ''' may lack it.
        ''' </summary>
        Public Property classId() As Long
            Get
                Return CType(Me(Me.tableSuperVision_Restriction.classIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSuperVision_Restriction.classIdColumn) = value
            End Set
        End Property
        Public Function IsclassIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Restriction.classIdColumn)
        End Function
        Public Sub SetclassIdNull()
            Me(Me.tableSuperVision_Restriction.classIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Text as a String. "" is a value, and only DBNull reads as null.
        ''' </summary>
        Public Property Text() As String
            Get
                Return CType(Me(Me.tableSuperVision_Restriction.TextColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSuperVision_Restriction.TextColumn) = value
            End Set
        End Property
        Public Function IsTextNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Restriction.TextColumn)
        End Function
        ''' <summary>
        ''' Resets Text to DBNull. The Text getter then fails until a value is assigned.
        ''' </summary>
        Public Sub SetTextNull()
            Me(Me.tableSuperVision_Restriction.TextColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_RestrictionRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Row and action for SuperVision_Restriction row events.
        ''' </summary>
        Private eventRow As SuperVision_RestrictionRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_RestrictionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_RestrictionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four SuperVision_Restriction row events.
    ''' </summary>
    Public Delegate Sub SuperVision_RestrictionRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_RestrictionRowChangeEvent)
    ''' <summary>
    ''' Handles collection-change notifications for the DataSet. Only a Remove action leads to
    ''' InitVars, and Add or Refresh actions do nothing here.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            ' This runs only after a removal, which is the one case that triggers a rebind.
            Me.InitVars()
        End If
    End Sub
End Class
