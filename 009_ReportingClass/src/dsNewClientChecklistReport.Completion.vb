' Completes the typed DataSet dsNewClientChecklistReport whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsNewClientChecklistReport
    Partial Public Class NewClientChecklistDataTableDataTable
        ''' <summary>
        ''' Holds the DataColumn for the Name cell. Each column field in this class is read by its
        ''' matching XxxColumn property and by the accessors of NewClientChecklistDataTableRow,
        ''' which index cells by these DataColumn objects instead of by column name. Both
        ''' constructors call InitClass or InitVars before returning. A field must be assigned
        ''' before any row accessor uses it, because an accessor that indexes by a field still set
        ''' to Nothing fails instead of reaching a cell.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Column for the contract key. The row exposes it as a Long through ContractId, so the
        ''' cell must hold a value that converts to Long for the getter to succeed.
        ''' </summary>
        Private columnContractId As Global.System.Data.DataColumn
        Private columnEnteredDate As Global.System.Data.DataColumn
        ''' <summary>
        ''' Column for ID, read and written as Long by the row's ID property. None of the members
        ''' here assign its value, so any rule about uniqueness or generated values comes from how
        ''' the column itself is configured.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' A second contract column, separate from ContractId. The row stores and reads the two
        ''' cells independently, so writing ContractId1 leaves ContractId unchanged and the two may
        ''' hold different values.
        ''' </summary>
        Private columnContractId1 As Global.System.Data.DataColumn
        ''' <summary>
        ''' Start of twenty-two triples, one per checklist item. Each triple has an is-column read
        ''' as Boolean, a date-column read as Date and a by-column read as String by the row
        ''' accessors. The three cells of a triple are separate columns, and no member here fills
        ''' the date or by cell when the flag changes, so callers must keep them consistent.
        ''' </summary>
        Private columnisSharefileAccountCreated As Global.System.Data.DataColumn
        Private columndateSharefileAccountCreated As Global.System.Data.DataColumn
        Private columnbySharefileAccountCreated As Global.System.Data.DataColumn
        ''' <summary>
        ''' The service-items triple. As in every triple, each of its three cells can be DBNull on
        ''' its own, so a row may carry a flag with no date, or a date with no flag.
        ''' </summary>
        Private columnisServiceItemsChecked As Global.System.Data.DataColumn
        Private columndateServiceItemsChecked As Global.System.Data.DataColumn
        Private columnbyServiceItemsChecked As Global.System.Data.DataColumn
        ''' <summary>
        ''' The MCS150_OnFile and MCS90_OnFile triples keep the underscore in their names. The
        ''' underscore carries through to every property and helper built from them, as in
        ''' IsisMCS150_OnFileNull.
        ''' </summary>
        Private columnisMCS150_OnFile As Global.System.Data.DataColumn
        Private columndateMCS150_OnFile As Global.System.Data.DataColumn
        Private columnbyMCS150_OnFile As Global.System.Data.DataColumn
        Private columnisMCS90_OnFile As Global.System.Data.DataColumn
        Private columndateMCS90_OnFile As Global.System.Data.DataColumn
        Private columnbyMCS90_OnFile As Global.System.Data.DataColumn
        Private columnisFmcsaPortalAccess As Global.System.Data.DataColumn
        Private columndateFmcsaPortalAccess As Global.System.Data.DataColumn
        Private columnbyFmcsaPortalAccess As Global.System.Data.DataColumn
        Private columnisDriversEntered As Global.System.Data.DataColumn
        Private columndateDriversEntered As Global.System.Data.DataColumn
        Private columnbyDriversEntered As Global.System.Data.DataColumn
        Private columnisDriverFoldersCreated As Global.System.Data.DataColumn
        Private columndateDriverFoldersCreated As Global.System.Data.DataColumn
        Private columnbyDriverFoldersCreated As Global.System.Data.DataColumn
        Private columnisVehiclesEntered As Global.System.Data.DataColumn
        Private columndateVehiclesEntered As Global.System.Data.DataColumn
        Private columnbyVehiclesEntered As Global.System.Data.DataColumn
        Private columnisVehicleFoldersCreated As Global.System.Data.DataColumn
        Private columndateVehicleFoldersCreated As Global.System.Data.DataColumn
        Private columnbyVehicleFoldersCreated As Global.System.Data.DataColumn
        Private columnisDAConsortiumSetup As Global.System.Data.DataColumn
        Private columndateDAConsortiumSetup As Global.System.Data.DataColumn
        Private columnbyDAConsortiumSetup As Global.System.Data.DataColumn
        Private columnisDACCFFormsSent As Global.System.Data.DataColumn
        Private columndateDACCFFormsSent As Global.System.Data.DataColumn
        Private columnbyDACCFFormsSent As Global.System.Data.DataColumn
        Private columnisDAClinicRelationshipsEstablished As Global.System.Data.DataColumn
        Private columndateDAClinicRelationshipsEstablished As Global.System.Data.DataColumn
        Private columnbyDAClinicRelationshipsEstablished As Global.System.Data.DataColumn
        Private columnisDAReasonableSuspicionTraining As Global.System.Data.DataColumn
        Private columndateDAReasonableSuspicionTraining As Global.System.Data.DataColumn
        Private columnbyDAReasonableSuspicionTraining As Global.System.Data.DataColumn
        Private columnisRoadsideInspectionsEntered As Global.System.Data.DataColumn
        Private columndateRoadsideInspectionsEntered As Global.System.Data.DataColumn
        Private columnbyRoadsideInspectionsEntered As Global.System.Data.DataColumn
        Private columnisSmsScoresEntered As Global.System.Data.DataColumn
        Private columndateSmsScoresEntered As Global.System.Data.DataColumn
        Private columnbySmsScoresEntered As Global.System.Data.DataColumn
        Private columnisHazmatRegistration As Global.System.Data.DataColumn
        Private columndateHazmatRegistration As Global.System.Data.DataColumn
        Private columnbyHazmatRegistration As Global.System.Data.DataColumn
        Private columnisHazmatTrainingOnFile As Global.System.Data.DataColumn
        Private columndateHazmatTrainingOnFile As Global.System.Data.DataColumn
        Private columnbyHazmatTrainingOnFile As Global.System.Data.DataColumn
        Private columnisCompanyPolieisGenerated As Global.System.Data.DataColumn
        Private columndateCompanyPolieisGenerated As Global.System.Data.DataColumn
        Private columnbyCompanyPolieisGenerated As Global.System.Data.DataColumn
        Private columnisClientTrainingScheduled As Global.System.Data.DataColumn
        Private columndateClientTrainingScheduled As Global.System.Data.DataColumn
        Private columnbyClientTrainingScheduled As Global.System.Data.DataColumn
        Private columnisAccidentsEntered As Global.System.Data.DataColumn
        Private columndateAccidentsEntered As Global.System.Data.DataColumn
        Private columnbyAccidentsEntered As Global.System.Data.DataColumn
        Private columnisAccidentRegisterCreated As Global.System.Data.DataColumn
        Private columndateAccidentRegisterCreated As Global.System.Data.DataColumn
        Private columnbyAccidentRegisterCreated As Global.System.Data.DataColumn
        ''' <summary>
        ''' The last triple. The fields are declared in the same order as the column properties and
        ''' row accessors below, which keeps the groups easy to match. Declaration order does not
        ''' decide the order of the columns inside the table; that order comes from where the
        ''' columns are created and added.
        ''' </summary>
        Private columnisDachSetup As Global.System.Data.DataColumn
        Private columndateDachSetup As Global.System.Data.DataColumn
        Private columnbyDachSetup As Global.System.Data.DataColumn
        ''' <summary>
        ''' Builds a standalone typed table. TableName is set first so the table carries its name
        ''' before any columns exist. BeginInit and EndInit bracket InitClass, so the DataTable
        ''' finishes its initialization only after InitClass has built the schema. CreateInstance
        ''' uses this constructor too, so every copy the base class makes through it runs the same
        ''' sequence.
        ''' </summary>
        Public Sub New()
            Me.TableName = "NewClientChecklistDataTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes only the name of an existing table. TableName is copied, but the given table's
        ''' columns, rows and constraints are not taken over, and InitVars is then called instead of
        ''' InitClass. Because the constructor is Friend, only code in this assembly can call it.
        ''' Passing Nothing fails on the TableName read before anything else runs.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Exposes the Name column object for code that needs the column itself, such as a row
        ''' indexer, DataRow.IsNull or a DataView. Like every XxxColumn property here, it returns
        ''' the field as it is without creating or checking anything, so it returns Nothing until
        ''' the field has been set.
        ''' </summary>
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        ''' <summary>
        ''' ContractIdColumn and ContractId1Column return two different column objects. Passing one
        ''' where the other is meant reads or writes the wrong cell, and no error is raised.
        ''' </summary>
        Public ReadOnly Property ContractIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContractId
            End Get
        End Property
        Public ReadOnly Property EnteredDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnteredDate
            End Get
        End Property
        ''' <summary>
        ''' Returns the same object that IsIDNull and SetIDNull use on the row, so a null check made
        ''' through this column and one made through the row helpers always agree.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property ContractId1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContractId1
            End Get
        End Property
        ''' <summary>
        ''' First column property of the triples. Each triple gets three properties in is, date, by
        ''' order, named as the field without its column prefix plus Column, so
        ''' columnisSharefileAccountCreated is exposed as isSharefileAccountCreatedColumn.
        ''' </summary>
        Public ReadOnly Property isSharefileAccountCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisSharefileAccountCreated
            End Get
        End Property
        Public ReadOnly Property dateSharefileAccountCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateSharefileAccountCreated
            End Get
        End Property
        Public ReadOnly Property bySharefileAccountCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbySharefileAccountCreated
            End Get
        End Property
        Public ReadOnly Property isServiceItemsCheckedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisServiceItemsChecked
            End Get
        End Property
        Public ReadOnly Property dateServiceItemsCheckedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateServiceItemsChecked
            End Get
        End Property
        Public ReadOnly Property byServiceItemsCheckedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyServiceItemsChecked
            End Get
        End Property
        Public ReadOnly Property isMCS150_OnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisMCS150_OnFile
            End Get
        End Property
        Public ReadOnly Property dateMCS150_OnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateMCS150_OnFile
            End Get
        End Property
        Public ReadOnly Property byMCS150_OnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyMCS150_OnFile
            End Get
        End Property
        Public ReadOnly Property isMCS90_OnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisMCS90_OnFile
            End Get
        End Property
        Public ReadOnly Property dateMCS90_OnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateMCS90_OnFile
            End Get
        End Property
        Public ReadOnly Property byMCS90_OnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyMCS90_OnFile
            End Get
        End Property
        Public ReadOnly Property isFmcsaPortalAccessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisFmcsaPortalAccess
            End Get
        End Property
        Public ReadOnly Property dateFmcsaPortalAccessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateFmcsaPortalAccess
            End Get
        End Property
        Public ReadOnly Property byFmcsaPortalAccessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyFmcsaPortalAccess
            End Get
        End Property
        Public ReadOnly Property isDriversEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDriversEntered
            End Get
        End Property
        Public ReadOnly Property dateDriversEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDriversEntered
            End Get
        End Property
        Public ReadOnly Property byDriversEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDriversEntered
            End Get
        End Property
        Public ReadOnly Property isDriverFoldersCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDriverFoldersCreated
            End Get
        End Property
        Public ReadOnly Property dateDriverFoldersCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDriverFoldersCreated
            End Get
        End Property
        Public ReadOnly Property byDriverFoldersCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDriverFoldersCreated
            End Get
        End Property
        Public ReadOnly Property isVehiclesEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisVehiclesEntered
            End Get
        End Property
        Public ReadOnly Property dateVehiclesEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateVehiclesEntered
            End Get
        End Property
        Public ReadOnly Property byVehiclesEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyVehiclesEntered
            End Get
        End Property
        ''' <summary>
        ''' The vehicle-folders column properties let code reach the date and by cells directly
        ''' through the row indexer, as in row(table.dateVehicleFoldersCreatedColumn). Such a read
        ''' returns an Object with no typed conversion.
        ''' </summary>
        Public ReadOnly Property isVehicleFoldersCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisVehicleFoldersCreated
            End Get
        End Property
        Public ReadOnly Property dateVehicleFoldersCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateVehicleFoldersCreated
            End Get
        End Property
        Public ReadOnly Property byVehicleFoldersCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyVehicleFoldersCreated
            End Get
        End Property
        ''' <summary>
        ''' From here the triples whose names start with DA follow the same is, date, by pattern as
        ''' the ones above. Each still returns its own distinct column object.
        ''' </summary>
        Public ReadOnly Property isDAConsortiumSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDAConsortiumSetup
            End Get
        End Property
        Public ReadOnly Property dateDAConsortiumSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDAConsortiumSetup
            End Get
        End Property
        Public ReadOnly Property byDAConsortiumSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDAConsortiumSetup
            End Get
        End Property
        Public ReadOnly Property isDACCFFormsSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDACCFFormsSent
            End Get
        End Property
        Public ReadOnly Property dateDACCFFormsSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDACCFFormsSent
            End Get
        End Property
        Public ReadOnly Property byDACCFFormsSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDACCFFormsSent
            End Get
        End Property
        Public ReadOnly Property isDAClinicRelationshipsEstablishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDAClinicRelationshipsEstablished
            End Get
        End Property
        Public ReadOnly Property dateDAClinicRelationshipsEstablishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDAClinicRelationshipsEstablished
            End Get
        End Property
        Public ReadOnly Property byDAClinicRelationshipsEstablishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDAClinicRelationshipsEstablished
            End Get
        End Property
        Public ReadOnly Property isDAReasonableSuspicionTrainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDAReasonableSuspicionTraining
            End Get
        End Property
        Public ReadOnly Property dateDAReasonableSuspicionTrainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDAReasonableSuspicionTraining
            End Get
        End Property
        Public ReadOnly Property byDAReasonableSuspicionTrainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDAReasonableSuspicionTraining
            End Get
        End Property
        Public ReadOnly Property isRoadsideInspectionsEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisRoadsideInspectionsEntered
            End Get
        End Property
        Public ReadOnly Property dateRoadsideInspectionsEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateRoadsideInspectionsEntered
            End Get
        End Property
        Public ReadOnly Property byRoadsideInspectionsEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyRoadsideInspectionsEntered
            End Get
        End Property
        Public ReadOnly Property isSmsScoresEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisSmsScoresEntered
            End Get
        End Property
        Public ReadOnly Property dateSmsScoresEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateSmsScoresEntered
            End Get
        End Property
        Public ReadOnly Property bySmsScoresEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbySmsScoresEntered
            End Get
        End Property
        Public ReadOnly Property isHazmatRegistrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisHazmatRegistration
            End Get
        End Property
        Public ReadOnly Property dateHazmatRegistrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateHazmatRegistration
            End Get
        End Property
        Public ReadOnly Property byHazmatRegistrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyHazmatRegistration
            End Get
        End Property
        Public ReadOnly Property isHazmatTrainingOnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisHazmatTrainingOnFile
            End Get
        End Property
        Public ReadOnly Property dateHazmatTrainingOnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateHazmatTrainingOnFile
            End Get
        End Property
        Public ReadOnly Property byHazmatTrainingOnFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyHazmatTrainingOnFile
            End Get
        End Property
        Public ReadOnly Property isCompanyPolieisGeneratedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisCompanyPolieisGenerated
            End Get
        End Property
        Public ReadOnly Property dateCompanyPolieisGeneratedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateCompanyPolieisGenerated
            End Get
        End Property
        Public ReadOnly Property byCompanyPolieisGeneratedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyCompanyPolieisGenerated
            End Get
        End Property
        Public ReadOnly Property isClientTrainingScheduledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisClientTrainingScheduled
            End Get
        End Property
        Public ReadOnly Property dateClientTrainingScheduledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateClientTrainingScheduled
            End Get
        End Property
        Public ReadOnly Property byClientTrainingScheduledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyClientTrainingScheduled
            End Get
        End Property
        Public ReadOnly Property isAccidentsEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisAccidentsEntered
            End Get
        End Property
        Public ReadOnly Property dateAccidentsEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateAccidentsEntered
            End Get
        End Property
        Public ReadOnly Property byAccidentsEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyAccidentsEntered
            End Get
        End Property
        Public ReadOnly Property isAccidentRegisterCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisAccidentRegisterCreated
            End Get
        End Property
        Public ReadOnly Property dateAccidentRegisterCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateAccidentRegisterCreated
            End Get
        End Property
        Public ReadOnly Property byAccidentRegisterCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyAccidentRegisterCreated
            End Get
        End Property
        ''' <summary>
        ''' Last column property. There are seventy-one of them, one per column field, and none has
        ''' a setter, so no column can be replaced through these properties.
        ''' </summary>
        Public ReadOnly Property isDachSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisDachSetup
            End Get
        End Property
        Public ReadOnly Property dateDachSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateDachSetup
            End Get
        End Property
        Public ReadOnly Property byDachSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbyDachSetup
            End Get
        End Property
        ''' <summary>
        ''' Counts every DataRow in Rows, including rows marked Deleted until AcceptChanges removes
        ''' them. For example, add three rows and call Delete on one: Count stays 3, and after
        ''' AcceptChanges it is 2. Rows created by NewRow but not yet added are not counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Default indexer, so table(i) returns row i already cast to the typed row. An index below
        ''' 0, or at or above Count, makes Rows raise IndexOutOfRangeException. With three rows,
        ''' table(2) is the last one and table(3) throws. The CType throws if the stored row is not
        ''' a NewClientChecklistDataTableRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As NewClientChecklistDataTableRow
            Get
                Return CType(Me.Rows(index),NewClientChecklistDataTableRow)
            End Get
        End Property
        ''' <summary>
        ''' Typed counterparts of the base RowChanging, RowChanged, RowDeleting and RowDeleted
        ''' events. A handler receives the sender and a NewClientChecklistDataTableRowChangeEvent
        ''' carrying the typed row and its DataRowAction, so it needs no cast. These are separate
        ''' events from the base ones, so subscribing here does not subscribe to the base events.
        ''' </summary>
        Public Event NewClientChecklistDataTableRowChanging As NewClientChecklistDataTableRowChangeEventHandler
        Public Event NewClientChecklistDataTableRowChanged As NewClientChecklistDataTableRowChangeEventHandler
        Public Event NewClientChecklistDataTableRowDeleting As NewClientChecklistDataTableRowChangeEventHandler
        Public Event NewClientChecklistDataTableRowDeleted As NewClientChecklistDataTableRowChangeEventHandler
        ''' <summary>
        ''' Adds a row through Rows.Add. The row must be detached and made by this table. A row
        ''' already in this table, or one belonging to another table, makes Rows.Add throw
        ''' ArgumentException. Adding raises the base RowChanging and RowChanged events with action
        ''' Add and leaves the row in the Added state until AcceptChanges.
        ''' </summary>
        Public Overloads Sub AddNewClientChecklistDataTableRow(ByVal row As NewClientChecklistDataTableRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Copies the schema without the rows. MyBase.Clone creates the new table through
        ''' CreateInstance, which is why the CType to this class holds. InitVars is then called on
        ''' the copy after the base class has given it its columns, so it runs against the copied
        ''' schema.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NewClientChecklistDataTableDataTable = CType(MyBase.Clone,NewClientChecklistDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Called by the base class whenever it needs a fresh table of the same kind, for example
        ''' in Clone and Copy. Returning this typed class keeps the cast in Clone valid; a plain
        ''' DataTable here would make that cast throw InvalidCastException.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NewClientChecklistDataTableDataTable()
        End Function
    End Class
    Partial Public Class NewClientChecklistDataTableRow
        ''' <summary>
        ''' Rows are built by the DataTable through a DataRowBuilder, and the Friend constructor
        ''' keeps code outside this assembly from building one. The owning table is cast once and
        ''' cached so every accessor below reaches its column objects without repeating the cast.
        ''' The cast throws if the row's table is not a NewClientChecklistDataTableDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNewClientChecklistDataTable = CType(Me.Table,NewClientChecklistDataTableDataTable)
        End Sub
        ''' <summary>
        ''' Reads and writes the Name cell through the cached table's column object. CType cannot
        ''' turn DBNull into a String, so reading a null Name throws; check IsNameNull first. Under
        ''' Option Strict Off, a cell value that is not a String is converted by the Visual Basic
        ''' runtime at run time, so a failed conversion shows up as an exception when the getter
        ''' runs, not as a compile error.
        ''' </summary>
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.NameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.NameColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' True only when the cell holds DBNull; an empty string counts as a value. For example,
        ''' after Name = "" this returns False and Name returns an empty string, while after
        ''' SetNameNull it returns True and reading Name throws.
        ''' </summary>
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.NameColumn)
        End Function
        ''' <summary>
        ''' Stores Convert.DBNull, the same object as DBNull.Value, which is how a DataRow marks a
        ''' missing value. Whether the column accepts it depends on the column's AllowDBNull
        ''' setting, and a refused null raises an exception from the row.
        ''' </summary>
        Public Sub SetNameNull()
            Me(Me.tableNewClientChecklistDataTable.NameColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Long accessor for ContractId. A null cell makes the getter throw, so check
        ''' IsContractIdNull before reading. Writing stores the Long, and a row that was Unchanged
        ''' becomes Modified.
        ''' </summary>
        Public Property ContractId() As Long
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.ContractIdColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableNewClientChecklistDataTable.ContractIdColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Tests the ContractId cell through the same column object the property uses. It does not
        ''' look at ContractId1.
        ''' </summary>
        Public Function IsContractIdNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.ContractIdColumn)
        End Function
        Public Sub SetContractIdNull()
            Me(Me.tableNewClientChecklistDataTable.ContractIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Date accessor for EnteredDate. A null cell throws on read, so code that must show an
        ''' empty date has to branch on IsEnteredDateNull. The getter throws on a null cell and
        ''' never hands back a default date for it.
        ''' </summary>
        Public Property EnteredDate() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.EnteredDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.EnteredDateColumn) = value
            End Set
        End Property
        Public Function IsEnteredDateNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.EnteredDateColumn)
        End Function
        Public Sub SetEnteredDateNull()
            Me(Me.tableNewClientChecklistDataTable.EnteredDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' ID as Long, under the same null rule as the other value-typed accessors: a Long cannot
        ''' hold DBNull, so the getter throws on a null cell instead of returning 0.
        ''' </summary>
        Public Property ID() As Long
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.IDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableNewClientChecklistDataTable.IDColumn) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.IDColumn)
        End Function
        Public Sub SetIDNull()
            Me(Me.tableNewClientChecklistDataTable.IDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' ContractId1 as Long, read and written independently of ContractId. Setting one never
        ''' copies its value into the other.
        ''' </summary>
        Public Property ContractId1() As Long
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.ContractId1Column),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableNewClientChecklistDataTable.ContractId1Column) = value
            End Set
        End Property
        Public Function IsContractId1Null() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.ContractId1Column)
        End Function
        Public Sub SetContractId1Null()
            Me(Me.tableNewClientChecklistDataTable.ContractId1Column) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Flag of the first triple. The cell has three states, True, False and DBNull, but the
        ''' Boolean property can show only two and throws on the third. Code that treats a flag that
        ''' was never set as False must test IsisSharefileAccountCreatedNull first. For example, a
        ''' newly added row whose flag was never written holds the column's default value, and if
        ''' that default is DBNull the getter throws.
        ''' </summary>
        Public Property isSharefileAccountCreated() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isSharefileAccountCreatedColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isSharefileAccountCreatedColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Helper names are built as Is plus the column name plus Null, which gives the doubled
        ''' Isis prefix for the is-columns. The method tests the flag cell only, not its date or by
        ''' cell.
        ''' </summary>
        Public Function IsisSharefileAccountCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isSharefileAccountCreatedColumn)
        End Function
        ''' <summary>
        ''' Resets the flag to DBNull, which is different from setting it False. The date and by
        ''' cells of the triple keep their values.
        ''' </summary>
        Public Sub SetisSharefileAccountCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.isSharefileAccountCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Date of the first triple, stored independently of the flag. Setting the flag to True
        ''' does not fill this cell, so a report can show a checked flag with an empty date.
        ''' </summary>
        Public Property dateSharefileAccountCreated() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateSharefileAccountCreatedColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateSharefileAccountCreatedColumn) = value
            End Set
        End Property
        Public Function IsdateSharefileAccountCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateSharefileAccountCreatedColumn)
        End Function
        Public Sub SetdateSharefileAccountCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.dateSharefileAccountCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' String of the first triple. As with Name, a null cell makes the getter throw instead of
        ''' returning Nothing, so call IsbySharefileAccountCreatedNull before reading.
        ''' </summary>
        Public Property bySharefileAccountCreated() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.bySharefileAccountCreatedColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.bySharefileAccountCreatedColumn) = value
            End Set
        End Property
        Public Function IsbySharefileAccountCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.bySharefileAccountCreatedColumn)
        End Function
        Public Sub SetbySharefileAccountCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.bySharefileAccountCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The service-items triple follows the same pattern: a Boolean flag, a Date and a String,
        ''' each with its own Is...Null and Set...Null pair that touches only that one cell.
        ''' </summary>
        Public Property isServiceItemsChecked() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isServiceItemsCheckedColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isServiceItemsCheckedColumn) = value
            End Set
        End Property
        Public Function IsisServiceItemsCheckedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isServiceItemsCheckedColumn)
        End Function
        Public Sub SetisServiceItemsCheckedNull()
            Me(Me.tableNewClientChecklistDataTable.isServiceItemsCheckedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateServiceItemsChecked() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateServiceItemsCheckedColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateServiceItemsCheckedColumn) = value
            End Set
        End Property
        Public Function IsdateServiceItemsCheckedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateServiceItemsCheckedColumn)
        End Function
        Public Sub SetdateServiceItemsCheckedNull()
            Me(Me.tableNewClientChecklistDataTable.dateServiceItemsCheckedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byServiceItemsChecked() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byServiceItemsCheckedColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byServiceItemsCheckedColumn) = value
            End Set
        End Property
        Public Function IsbyServiceItemsCheckedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byServiceItemsCheckedColumn)
        End Function
        Public Sub SetbyServiceItemsCheckedNull()
            Me(Me.tableNewClientChecklistDataTable.byServiceItemsCheckedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The MCS150_OnFile triple. Its accessors and helpers carry the underscore from the column
        ''' name, so a search for these members by name must include it.
        ''' </summary>
        Public Property isMCS150_OnFile() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isMCS150_OnFileColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isMCS150_OnFileColumn) = value
            End Set
        End Property
        Public Function IsisMCS150_OnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isMCS150_OnFileColumn)
        End Function
        Public Sub SetisMCS150_OnFileNull()
            Me(Me.tableNewClientChecklistDataTable.isMCS150_OnFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateMCS150_OnFile() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateMCS150_OnFileColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateMCS150_OnFileColumn) = value
            End Set
        End Property
        Public Function IsdateMCS150_OnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateMCS150_OnFileColumn)
        End Function
        Public Sub SetdateMCS150_OnFileNull()
            Me(Me.tableNewClientChecklistDataTable.dateMCS150_OnFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byMCS150_OnFile() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byMCS150_OnFileColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byMCS150_OnFileColumn) = value
            End Set
        End Property
        Public Function IsbyMCS150_OnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byMCS150_OnFileColumn)
        End Function
        Public Sub SetbyMCS150_OnFileNull()
            Me(Me.tableNewClientChecklistDataTable.byMCS150_OnFileColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The MCS90_OnFile triple uses its own column objects. Writing isMCS90_OnFile does not
        ''' affect isMCS150_OnFile even though the names differ by only a few characters.
        ''' </summary>
        Public Property isMCS90_OnFile() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isMCS90_OnFileColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isMCS90_OnFileColumn) = value
            End Set
        End Property
        Public Function IsisMCS90_OnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isMCS90_OnFileColumn)
        End Function
        Public Sub SetisMCS90_OnFileNull()
            Me(Me.tableNewClientChecklistDataTable.isMCS90_OnFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateMCS90_OnFile() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateMCS90_OnFileColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateMCS90_OnFileColumn) = value
            End Set
        End Property
        Public Function IsdateMCS90_OnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateMCS90_OnFileColumn)
        End Function
        Public Sub SetdateMCS90_OnFileNull()
            Me(Me.tableNewClientChecklistDataTable.dateMCS90_OnFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byMCS90_OnFile() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byMCS90_OnFileColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byMCS90_OnFileColumn) = value
            End Set
        End Property
        Public Function IsbyMCS90_OnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byMCS90_OnFileColumn)
        End Function
        Public Sub SetbyMCS90_OnFileNull()
            Me(Me.tableNewClientChecklistDataTable.byMCS90_OnFileColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The FMCSA portal triple. Every setter here writes through the row indexer, so each
        ''' assignment raises the base ColumnChanging and ColumnChanged events for that one column.
        ''' </summary>
        Public Property isFmcsaPortalAccess() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isFmcsaPortalAccessColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isFmcsaPortalAccessColumn) = value
            End Set
        End Property
        Public Function IsisFmcsaPortalAccessNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isFmcsaPortalAccessColumn)
        End Function
        Public Sub SetisFmcsaPortalAccessNull()
            Me(Me.tableNewClientChecklistDataTable.isFmcsaPortalAccessColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateFmcsaPortalAccess() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateFmcsaPortalAccessColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateFmcsaPortalAccessColumn) = value
            End Set
        End Property
        Public Function IsdateFmcsaPortalAccessNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateFmcsaPortalAccessColumn)
        End Function
        Public Sub SetdateFmcsaPortalAccessNull()
            Me(Me.tableNewClientChecklistDataTable.dateFmcsaPortalAccessColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byFmcsaPortalAccess() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byFmcsaPortalAccessColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byFmcsaPortalAccessColumn) = value
            End Set
        End Property
        Public Function IsbyFmcsaPortalAccessNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byFmcsaPortalAccessColumn)
        End Function
        Public Sub SetbyFmcsaPortalAccessNull()
            Me(Me.tableNewClientChecklistDataTable.byFmcsaPortalAccessColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The drivers-entered triple. Setting the flag, date and by cells one after another is
        ''' three separate writes. Wrapping them in BeginEdit and EndEdit holds back the row-level
        ''' RowChanging and RowChanged until EndEdit, so listeners see one completed change instead
        ''' of three partial ones.
        ''' </summary>
        Public Property isDriversEntered() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isDriversEnteredColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isDriversEnteredColumn) = value
            End Set
        End Property
        Public Function IsisDriversEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDriversEnteredColumn)
        End Function
        Public Sub SetisDriversEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.isDriversEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateDriversEntered() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateDriversEnteredColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateDriversEnteredColumn) = value
            End Set
        End Property
        Public Function IsdateDriversEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDriversEnteredColumn)
        End Function
        Public Sub SetdateDriversEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.dateDriversEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byDriversEntered() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byDriversEnteredColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byDriversEnteredColumn) = value
            End Set
        End Property
        Public Function IsbyDriversEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDriversEnteredColumn)
        End Function
        Public Sub SetbyDriversEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.byDriversEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The driver-folders triple. Reading through these properties never changes the row; only
        ''' the setters and the Set...Null helpers change its values and state.
        ''' </summary>
        Public Property isDriverFoldersCreated() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isDriverFoldersCreatedColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isDriverFoldersCreatedColumn) = value
            End Set
        End Property
        Public Function IsisDriverFoldersCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDriverFoldersCreatedColumn)
        End Function
        Public Sub SetisDriverFoldersCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.isDriverFoldersCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateDriverFoldersCreated() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateDriverFoldersCreatedColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateDriverFoldersCreatedColumn) = value
            End Set
        End Property
        Public Function IsdateDriverFoldersCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDriverFoldersCreatedColumn)
        End Function
        Public Sub SetdateDriverFoldersCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.dateDriverFoldersCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byDriverFoldersCreated() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byDriverFoldersCreatedColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byDriverFoldersCreatedColumn) = value
            End Set
        End Property
        Public Function IsbyDriverFoldersCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDriverFoldersCreatedColumn)
        End Function
        Public Sub SetbyDriverFoldersCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.byDriverFoldersCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The vehicles-entered triple. As elsewhere, the Boolean and Date getters throw on DBNull,
        ''' and the Set...Null helpers write DBNull explicitly.
        ''' </summary>
        Public Property isVehiclesEntered() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isVehiclesEnteredColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isVehiclesEnteredColumn) = value
            End Set
        End Property
        Public Function IsisVehiclesEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isVehiclesEnteredColumn)
        End Function
        Public Sub SetisVehiclesEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.isVehiclesEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateVehiclesEntered() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateVehiclesEnteredColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateVehiclesEnteredColumn) = value
            End Set
        End Property
        Public Function IsdateVehiclesEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateVehiclesEnteredColumn)
        End Function
        Public Sub SetdateVehiclesEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.dateVehiclesEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byVehiclesEntered() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byVehiclesEnteredColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byVehiclesEnteredColumn) = value
            End Set
        End Property
        Public Function IsbyVehiclesEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byVehiclesEnteredColumn)
        End Function
        Public Sub SetbyVehiclesEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.byVehiclesEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The vehicle-folders flag. Its date and by cells are tested and cleared by the helpers
        ''' that follow, and are read and written through the row indexer with the matching column
        ''' property.
        ''' </summary>
        Public Property isVehicleFoldersCreated() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isVehicleFoldersCreatedColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isVehicleFoldersCreatedColumn) = value
            End Set
        End Property
        Public Function IsisVehicleFoldersCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isVehicleFoldersCreatedColumn)
        End Function
        Public Sub SetisVehicleFoldersCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.isVehicleFoldersCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests the vehicle-folders date cell. To read the date itself, index the row with
        ''' dateVehicleFoldersCreatedColumn and convert the result once this check returns False.
        ''' </summary>
        Public Function IsdateVehicleFoldersCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateVehicleFoldersCreatedColumn)
        End Function
        ''' <summary>
        ''' Clears only the date cell. To set a date, assign it through the row indexer with
        ''' dateVehicleFoldersCreatedColumn.
        ''' </summary>
        Public Sub SetdateVehicleFoldersCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.dateVehicleFoldersCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests the by cell of the vehicle-folders triple, independently of the flag and the date.
        ''' </summary>
        Public Function IsbyVehicleFoldersCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byVehicleFoldersCreatedColumn)
        End Function
        Public Sub SetbyVehicleFoldersCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.byVehicleFoldersCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Null test for the DA consortium flag. The row indexer with isDAConsortiumSetupColumn
        ''' reads or writes the value itself as an Object, with no typed conversion, so a caller
        ''' that reads it must first rule out DBNull as this method does.
        ''' </summary>
        Public Function IsisDAConsortiumSetupNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDAConsortiumSetupColumn)
        End Function
        Public Sub SetisDAConsortiumSetupNull()
            Me(Me.tableNewClientChecklistDataTable.isDAConsortiumSetupColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests the DA consortium date cell alone. A True flag does not imply that this returns
        ''' False.
        ''' </summary>
        Public Function IsdateDAConsortiumSetupNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDAConsortiumSetupColumn)
        End Function
        Public Sub SetdateDAConsortiumSetupNull()
            Me(Me.tableNewClientChecklistDataTable.dateDAConsortiumSetupColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyDAConsortiumSetupNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDAConsortiumSetupColumn)
        End Function
        Public Sub SetbyDAConsortiumSetupNull()
            Me(Me.tableNewClientChecklistDataTable.byDAConsortiumSetupColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Null test for the CCF-forms flag of the DA group. DBNull is not False: after
        ''' SetisDACCFFormsSentNull this returns True, but after the flag is written as False it
        ''' returns False.
        ''' </summary>
        Public Function IsisDACCFFormsSentNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDACCFFormsSentColumn)
        End Function
        Public Sub SetisDACCFFormsSentNull()
            Me(Me.tableNewClientChecklistDataTable.isDACCFFormsSentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateDACCFFormsSentNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDACCFFormsSentColumn)
        End Function
        Public Sub SetdateDACCFFormsSentNull()
            Me(Me.tableNewClientChecklistDataTable.dateDACCFFormsSentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyDACCFFormsSentNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDACCFFormsSentColumn)
        End Function
        Public Sub SetbyDACCFFormsSentNull()
            Me(Me.tableNewClientChecklistDataTable.byDACCFFormsSentColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The clinic-relationships triple. Each helper indexes the row by the column object cached
        ''' on the table, so it keeps working if the column's ColumnName is changed, whereas access
        ''' by name would then fail.
        ''' </summary>
        Public Function IsisDAClinicRelationshipsEstablishedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDAClinicRelationshipsEstablishedColumn)
        End Function
        Public Sub SetisDAClinicRelationshipsEstablishedNull()
            Me(Me.tableNewClientChecklistDataTable.isDAClinicRelationshipsEstablishedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateDAClinicRelationshipsEstablishedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDAClinicRelationshipsEstablishedColumn)
        End Function
        Public Sub SetdateDAClinicRelationshipsEstablishedNull()
            Me(Me.tableNewClientChecklistDataTable.dateDAClinicRelationshipsEstablishedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyDAClinicRelationshipsEstablishedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDAClinicRelationshipsEstablishedColumn)
        End Function
        Public Sub SetbyDAClinicRelationshipsEstablishedNull()
            Me(Me.tableNewClientChecklistDataTable.byDAClinicRelationshipsEstablishedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The reasonable-suspicion triple. Like every accessor here, these helpers read the row's
        ''' current values. A row marked Deleted no longer has current values, so calling them on it
        ''' throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function IsisDAReasonableSuspicionTrainingNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDAReasonableSuspicionTrainingColumn)
        End Function
        Public Sub SetisDAReasonableSuspicionTrainingNull()
            Me(Me.tableNewClientChecklistDataTable.isDAReasonableSuspicionTrainingColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateDAReasonableSuspicionTrainingNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDAReasonableSuspicionTrainingColumn)
        End Function
        Public Sub SetdateDAReasonableSuspicionTrainingNull()
            Me(Me.tableNewClientChecklistDataTable.dateDAReasonableSuspicionTrainingColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyDAReasonableSuspicionTrainingNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDAReasonableSuspicionTrainingColumn)
        End Function
        Public Sub SetbyDAReasonableSuspicionTrainingNull()
            Me(Me.tableNewClientChecklistDataTable.byDAReasonableSuspicionTrainingColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The roadside-inspections triple. These helpers also work on a detached row created by
        ''' the table before it is added, because they only read and write that row's own cells.
        ''' </summary>
        Public Function IsisRoadsideInspectionsEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isRoadsideInspectionsEnteredColumn)
        End Function
        Public Sub SetisRoadsideInspectionsEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.isRoadsideInspectionsEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateRoadsideInspectionsEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateRoadsideInspectionsEnteredColumn)
        End Function
        Public Sub SetdateRoadsideInspectionsEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.dateRoadsideInspectionsEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyRoadsideInspectionsEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byRoadsideInspectionsEnteredColumn)
        End Function
        Public Sub SetbyRoadsideInspectionsEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.byRoadsideInspectionsEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The SMS-scores triple. Each helper touches exactly one cell, so clearing the flag with
        ''' SetisSmsScoresEnteredNull leaves dateSmsScoresEntered and bySmsScoresEntered as they
        ''' were. Resetting the item means clearing all three.
        ''' </summary>
        Public Function IsisSmsScoresEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isSmsScoresEnteredColumn)
        End Function
        Public Sub SetisSmsScoresEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.isSmsScoresEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateSmsScoresEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateSmsScoresEnteredColumn)
        End Function
        Public Sub SetdateSmsScoresEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.dateSmsScoresEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbySmsScoresEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.bySmsScoresEnteredColumn)
        End Function
        Public Sub SetbySmsScoresEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.bySmsScoresEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The hazmat-registration triple. SetisHazmatRegistrationNull on an Unchanged row makes it
        ''' Modified, and RejectChanges then restores the earlier value like any other edit.
        ''' </summary>
        Public Function IsisHazmatRegistrationNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isHazmatRegistrationColumn)
        End Function
        Public Sub SetisHazmatRegistrationNull()
            Me(Me.tableNewClientChecklistDataTable.isHazmatRegistrationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateHazmatRegistrationNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateHazmatRegistrationColumn)
        End Function
        Public Sub SetdateHazmatRegistrationNull()
            Me(Me.tableNewClientChecklistDataTable.dateHazmatRegistrationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyHazmatRegistrationNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byHazmatRegistrationColumn)
        End Function
        Public Sub SetbyHazmatRegistrationNull()
            Me(Me.tableNewClientChecklistDataTable.byHazmatRegistrationColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The hazmat-training triple. Once AcceptChanges has run after a Set...Null call, the null
        ''' becomes the original value as well, and RejectChanges can no longer bring back the
        ''' earlier one.
        ''' </summary>
        Public Function IsisHazmatTrainingOnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isHazmatTrainingOnFileColumn)
        End Function
        Public Sub SetisHazmatTrainingOnFileNull()
            Me(Me.tableNewClientChecklistDataTable.isHazmatTrainingOnFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateHazmatTrainingOnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateHazmatTrainingOnFileColumn)
        End Function
        Public Sub SetdateHazmatTrainingOnFileNull()
            Me(Me.tableNewClientChecklistDataTable.dateHazmatTrainingOnFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyHazmatTrainingOnFileNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byHazmatTrainingOnFileColumn)
        End Function
        Public Sub SetbyHazmatTrainingOnFileNull()
            Me(Me.tableNewClientChecklistDataTable.byHazmatTrainingOnFileColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The company-policies triple. Its helpers follow the same one-cell rule, and their names
        ''' are built from the column names exactly as written.
        ''' </summary>
        Public Function IsisCompanyPolieisGeneratedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isCompanyPolieisGeneratedColumn)
        End Function
        Public Sub SetisCompanyPolieisGeneratedNull()
            Me(Me.tableNewClientChecklistDataTable.isCompanyPolieisGeneratedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateCompanyPolieisGeneratedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateCompanyPolieisGeneratedColumn)
        End Function
        Public Sub SetdateCompanyPolieisGeneratedNull()
            Me(Me.tableNewClientChecklistDataTable.dateCompanyPolieisGeneratedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyCompanyPolieisGeneratedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byCompanyPolieisGeneratedColumn)
        End Function
        Public Sub SetbyCompanyPolieisGeneratedNull()
            Me(Me.tableNewClientChecklistDataTable.byCompanyPolieisGeneratedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The client-training triple. A DBNull flag, a False flag and a True flag are three
        ''' distinct states that these helpers keep apart.
        ''' </summary>
        Public Function IsisClientTrainingScheduledNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isClientTrainingScheduledColumn)
        End Function
        Public Sub SetisClientTrainingScheduledNull()
            Me(Me.tableNewClientChecklistDataTable.isClientTrainingScheduledColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsdateClientTrainingScheduledNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateClientTrainingScheduledColumn)
        End Function
        Public Sub SetdateClientTrainingScheduledNull()
            Me(Me.tableNewClientChecklistDataTable.dateClientTrainingScheduledColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsbyClientTrainingScheduledNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byClientTrainingScheduledColumn)
        End Function
        Public Sub SetbyClientTrainingScheduledNull()
            Me(Me.tableNewClientChecklistDataTable.byClientTrainingScheduledColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Null helpers for the accidents-entered flag. Its date and by cells have the typed
        ''' properties that follow, whose getters throw on DBNull like the others.
        ''' </summary>
        Public Function IsisAccidentsEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isAccidentsEnteredColumn)
        End Function
        Public Sub SetisAccidentsEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.isAccidentsEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Date of the accidents-entered item, independent of its flag. Check
        ''' IsdateAccidentsEnteredNull before reading, because a null cell makes the CType throw.
        ''' </summary>
        Public Property dateAccidentsEntered() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateAccidentsEnteredColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateAccidentsEnteredColumn) = value
            End Set
        End Property
        Public Function IsdateAccidentsEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateAccidentsEnteredColumn)
        End Function
        Public Sub SetdateAccidentsEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.dateAccidentsEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' String of the accidents-entered item. Writing it has no effect on the flag or the date.
        ''' </summary>
        Public Property byAccidentsEntered() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byAccidentsEnteredColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byAccidentsEnteredColumn) = value
            End Set
        End Property
        Public Function IsbyAccidentsEnteredNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byAccidentsEnteredColumn)
        End Function
        Public Sub SetbyAccidentsEnteredNull()
            Me(Me.tableNewClientChecklistDataTable.byAccidentsEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The accident-register triple, with the same Boolean, Date and String typing and the same
        ''' throw on a DBNull read.
        ''' </summary>
        Public Property isAccidentRegisterCreated() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isAccidentRegisterCreatedColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isAccidentRegisterCreatedColumn) = value
            End Set
        End Property
        Public Function IsisAccidentRegisterCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isAccidentRegisterCreatedColumn)
        End Function
        Public Sub SetisAccidentRegisterCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.isAccidentRegisterCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property dateAccidentRegisterCreated() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateAccidentRegisterCreatedColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateAccidentRegisterCreatedColumn) = value
            End Set
        End Property
        Public Function IsdateAccidentRegisterCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateAccidentRegisterCreatedColumn)
        End Function
        Public Sub SetdateAccidentRegisterCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.dateAccidentRegisterCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property byAccidentRegisterCreated() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byAccidentRegisterCreatedColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byAccidentRegisterCreatedColumn) = value
            End Set
        End Property
        Public Function IsbyAccidentRegisterCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byAccidentRegisterCreatedColumn)
        End Function
        Public Sub SetbyAccidentRegisterCreatedNull()
            Me(Me.tableNewClientChecklistDataTable.byAccidentRegisterCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The last triple. Its flag is a Boolean that throws on DBNull, so IsisDachSetupNull must
        ''' be checked before a row whose flag may never have been set is read.
        ''' </summary>
        Public Property isDachSetup() As Boolean
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.isDachSetupColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNewClientChecklistDataTable.isDachSetupColumn) = value
            End Set
        End Property
        Public Function IsisDachSetupNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.isDachSetupColumn)
        End Function
        Public Sub SetisDachSetupNull()
            Me(Me.tableNewClientChecklistDataTable.isDachSetupColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Date of the last triple. A null cell throws on read, while writing any Date replaces the
        ''' null.
        ''' </summary>
        Public Property dateDachSetup() As Date
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.dateDachSetupColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewClientChecklistDataTable.dateDachSetupColumn) = value
            End Set
        End Property
        Public Function IsdateDachSetupNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.dateDachSetupColumn)
        End Function
        Public Sub SetdateDachSetupNull()
            Me(Me.tableNewClientChecklistDataTable.dateDachSetupColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' String of the last triple, read by CType and therefore throwing on DBNull instead of
        ''' returning Nothing.
        ''' </summary>
        Public Property byDachSetup() As String
            Get
                Return CType(Me(Me.tableNewClientChecklistDataTable.byDachSetupColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewClientChecklistDataTable.byDachSetupColumn) = value
            End Set
        End Property
        Public Function IsbyDachSetupNull() As Boolean
            Return Me.IsNull(Me.tableNewClientChecklistDataTable.byDachSetupColumn)
        End Function
        ''' <summary>
        ''' Last null helper. It clears only the by cell of the final triple and leaves the flag and
        ''' date untouched.
        ''' </summary>
        Public Sub SetbyDachSetupNull()
            Me(Me.tableNewClientChecklistDataTable.byDachSetupColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class NewClientChecklistDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' The row the event concerns, stored as given. The constructor does not check it, so it is
        ''' Nothing if the caller passes Nothing.
        ''' </summary>
        Private eventRow As NewClientChecklistDataTableRow
        ''' <summary>
        ''' What happened to the row, kept exactly as the caller passed it.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Captures the row and the action once. Both properties are read-only, so no handler can
        ''' replace them. The row reference itself is shared, so changes a handler makes to the
        ''' row's cells are seen by later handlers and by the raiser.
        ''' </summary>
        Public Sub New(ByVal row As NewClientChecklistDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As NewClientChecklistDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' The DataRowAction value passed in, such as Add, Change or Delete. Nothing here checks it
        ''' against the row's actual RowState.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Signature for the four typed row events on the table: the sender plus the typed event
    ''' arguments, so handlers get the row without casting.
    ''' </summary>
    Public Delegate Sub NewClientChecklistDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As NewClientChecklistDataTableRowChangeEvent)
    ''' <summary>
    ''' Builds the DataSet with its one table. BeginInit comes before InitClass so the DataSet
    ''' finishes initializing only at EndInit, after InitClass has named it, set constraint
    ''' enforcement and added the table.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' The DataSet's reference to its table, assigned in InitClass. It has the same name as the
    ''' field the row class reads, but it is a separate field of the outer class.
    ''' </summary>
    Private tableNewClientChecklistDataTable As NewClientChecklistDataTableDataTable
    ''' <summary>
    ''' Typed access to the table that InitClass adds. It returns the field unchanged, so it is
    ''' Nothing only if InitClass has not run.
    ''' </summary>
    Public ReadOnly Property NewClientChecklistDataTable() As NewClientChecklistDataTableDataTable
        Get
            Return Me.tableNewClientChecklistDataTable
        End Get
    End Property
    ''' <summary>
    ''' The table is created before Tables.Add so it is fully built, through its own constructor,
    ''' when the DataSet takes it. With EnforceConstraints set True, an edit that breaks a unique or
    ''' foreign-key constraint on this DataSet's tables raises ConstraintException. If enforcement
    ''' is later turned off for a bulk load, setting it back to True re-checks the data and throws
    ''' if any constraint is still broken.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsNewClientChecklistReport"
        Me.EnforceConstraints = True
        Me.tableNewClientChecklistDataTable = New NewClientChecklistDataTableDataTable()
        MyBase.Tables.Add(Me.tableNewClientChecklistDataTable)
    End Sub
End Class
