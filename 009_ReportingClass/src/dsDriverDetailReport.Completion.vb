' Completes the typed DataSet dsDriverDetailReport whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsDriverDetailReport
    Partial Public Class DiverDetailReport2DataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of DiverDetailReport2DataTableRow)
        ''' <summary>
        ''' Defines the typed DataSet dsDriverDetailReport, which holds two tables:
        ''' DiverDetailReport2DataTable and DriverDetailReportDataTable. Each table comes with a
        ''' typed row class, a row-change EventArgs class and a handler delegate. The DataSet
        ''' constructor runs InitClass between BeginInit and EndInit; InitClass creates both tables
        ''' and adds them to Tables in that order. Each shown table constructor likewise names the
        ''' table and then runs its own InitClass inside the same bracket. Typed row properties read
        ''' and write cells by passing the table's DataColumn objects to the DataRow indexer. The
        ''' Diver table's On... overrides call the base first and then re-raise each row event with
        ''' the typed row.
        ''' </summary>
        Public Sub New()
            ' The literal becomes the key in the DataSet's Tables collection, so
            ' Tables("DiverDetailReport2DataTable") returns the instance the DataSet's InitClass
            ' creates; changing it changes every lookup by name.
            Me.TableName = "DiverDetailReport2DataTable"
            ' BeginInit and EndInit bracket InitClass as one ISupportInitialize block, which lets
            ' the DataTable postpone finishing schema work such as constraints and expression
            ' columns until EndInit instead of redoing it for each member added.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes only TableName from the given table and then calls InitVars; it copies no columns
        ''' or rows and does not run BeginInit, InitClass or EndInit. Passing Nothing throws
        ''' NullReferenceException on table.TableName.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Reads Rows.Count on every call, so it tracks adds and removals live. A row whose Delete
        ''' has not yet been accepted stays in Rows and is still counted, except an Added row, which
        ''' Delete removes at once; for example, 3 fetched rows plus 1 added, then Delete on one
        ''' fetched row and on the added row, gives a Count of 3.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The default indexer lets callers write table(i) and get a typed row. DataRowCollection
        ''' throws IndexOutOfRangeException for i &lt; 0 or i &gt;= Count, so on an empty table any
        ''' index throws. The cast holds for rows this table made, because NewRowFromBuilder builds
        ''' DiverDetailReport2DataTableRow instances.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DiverDetailReport2DataTableRow
            Get
                Return CType(Me.Rows(index),DiverDetailReport2DataTableRow)
            End Get
        End Property
        ''' <summary>
        ''' These four events are typed counterparts of DataTable's RowChanging, RowChanged,
        ''' RowDeleting and RowDeleted. The On... overrides below raise each one right after the
        ''' base class has raised the untyped event, so handlers get the typed row without casting
        ''' DataRowChangeEventArgs.Row.
        ''' </summary>
        Public Event DiverDetailReport2DataTableRowChanging As DiverDetailReport2DataTableRowChangeEventHandler
        Public Event DiverDetailReport2DataTableRowChanged As DiverDetailReport2DataTableRowChangeEventHandler
        Public Event DiverDetailReport2DataTableRowDeleting As DiverDetailReport2DataTableRowChangeEventHandler
        Public Event DiverDetailReport2DataTableRowDeleted As DiverDetailReport2DataTableRowChangeEventHandler
        ''' <summary>
        ''' Appends a row obtained from NewDiverDetailReport2DataTableRow. DataRowCollection.Add
        ''' throws ArgumentException if the row already belongs to this or another table. When the
        ''' table sits in a dsDriverDetailReport, a constraint violation throws, because that
        ''' DataSet's InitClass turns EnforceConstraints on. On success the row becomes Added, and
        ''' RowChanging and RowChanged fire with action Add.
        ''' </summary>
        Public Overloads Sub AddDiverDetailReport2DataTableRow(ByVal row As DiverDetailReport2DataTableRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' MyBase.Clone copies the schema but no rows and obtains the new table through
        ''' CreateInstance, which is why the cast to the typed class succeeds. InitVars then runs on
        ''' the clone, so any column bindings it makes refer to the clone's own columns rather than
        ''' to this table's.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DiverDetailReport2DataTableDataTable = CType(MyBase.Clone,DiverDetailReport2DataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' DataTable.Clone and Copy obtain their new empty table from CreateInstance. Returning the
        ''' typed class here means copies keep the typed events and row factory.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DiverDetailReport2DataTableDataTable()
        End Function
        Friend Sub InitVars()
        End Sub
        Private Sub InitClass()
        End Sub
        ''' <summary>
        ''' Creates a detached row with this table's schema and column defaults. The row is not in
        ''' Rows, and Count does not change, until it is passed to AddDiverDetailReport2DataTableRow
        ''' or Rows.Add. The cast holds because NewRow builds the row through NewRowFromBuilder.
        ''' </summary>
        Public Function NewDiverDetailReport2DataTableRow() As DiverDetailReport2DataTableRow
            Return CType(Me.NewRow,DiverDetailReport2DataTableRow)
        End Function
        ''' <summary>
        ''' The base DataTable calls this factory whenever it creates a row for this table, so rows
        ''' here are DiverDetailReport2DataTableRow instances. That is what keeps the casts in Item,
        ''' in NewDiverDetailReport2DataTableRow and in the On... overrides from failing for this
        ''' table's own rows.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DiverDetailReport2DataTableRow(builder)
        End Function
        ''' <summary>
        ''' Tells the base DataTable which element type to use when it allocates arrays of rows, so
        ''' arrays such as those returned by Select hold DiverDetailReport2DataTableRow and can be
        ''' cast to that array type directly.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DiverDetailReport2DataTableRow)
        End Function
        ''' <summary>
        ''' The base call runs first, so handlers of the untyped RowChanged event see the change
        ''' before typed subscribers do. The same row and DataRowAction, for example Add, Change,
        ''' Commit or Rollback, are then wrapped in the typed args. RaiseEvent does nothing when no
        ''' handler is attached.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DiverDetailReport2DataTableRowChanged(Me, New DiverDetailReport2DataTableRowChangeEvent(CType(e.Row,DiverDetailReport2DataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' RowChanging fires before the proposed change takes effect. An exception thrown by any
        ''' handler, untyped or typed, propagates out of the assignment or Add that triggered it,
        ''' and the change is not applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DiverDetailReport2DataTableRowChanging(Me, New DiverDetailReport2DataTableRowChangeEvent(CType(e.Row,DiverDetailReport2DataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires after Delete has acted. An Added row is already gone from Rows by now; any other
        ''' row remains with RowState Deleted, so reading its current values throws
        ''' DeletedRowInaccessibleException, and handlers must ask for DataRowVersion.Original
        ''' instead.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DiverDetailReport2DataTableRowDeleted(Me, New DiverDetailReport2DataTableRowChangeEvent(CType(e.Row,DiverDetailReport2DataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires before the delete takes effect, so the row's current values are still readable
        ''' here. A handler that throws stops the delete, and the row keeps its previous state.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DiverDetailReport2DataTableRowDeleting(Me, New DiverDetailReport2DataTableRowChangeEvent(CType(e.Row,DiverDetailReport2DataTableRow), e.Action))
        End Sub
    End Class
    Partial Public Class DiverDetailReport2DataTableRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Caches the owning typed table once, so accessors on this row need not cast Me.Table on
        ''' each call.
        ''' </summary>
        Private tableDiverDetailReport2DataTable As DiverDetailReport2DataTableDataTable
        ''' <summary>
        ''' Friend, so only code in this assembly can create rows; in the shown code that is
        ''' NewRowFromBuilder. MyBase.New must run first because it attaches the row to the
        ''' builder's table, and only then is Me.Table available. A builder from a table of another
        ''' class makes the cast throw InvalidCastException.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDiverDetailReport2DataTable = CType(Me.Table,DiverDetailReport2DataTableDataTable)
        End Sub
    End Class
    Partial Public Class DiverDetailReport2DataTableRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' The constructor captures the row and action once and exposes them read-only, so every
        ''' handler attached to one raise sees the same pair.
        ''' </summary>
        Private eventRow As DiverDetailReport2DataTableRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Stores the arguments as given, without checks. The four table overrides pass e.Row cast
        ''' to the typed row together with e.Action from the untyped args.
        ''' </summary>
        Public Sub New(ByVal row As DiverDetailReport2DataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As DiverDetailReport2DataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' Tells handlers why the event fired: Add after AddDiverDetailReport2DataTableRow, Change
        ''' for an edited value, Delete for a deletion, Commit after AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Handler signature for the four typed events. The overrides pass Me, so sender is the raising
    ''' DiverDetailReport2DataTableDataTable and can be cast back to it.
    ''' </summary>
    Public Delegate Sub DiverDetailReport2DataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As DiverDetailReport2DataTableRowChangeEvent)
    Partial Public Class DriverDetailReportDataTableDataTable
        ''' <summary>
        ''' Follows the same order as the other table's constructor: it sets the name first and then
        ''' runs InitClass inside BeginInit and EndInit. "DriverDetailReportDataTable" is the key
        ''' Tables uses for this instance.
        ''' </summary>
        Public Sub New()
            Me.TableName = "DriverDetailReportDataTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes only TableName from the given table and calls InitVars, without running BeginInit,
        ''' InitClass or EndInit and without copying columns or rows. A Nothing argument throws
        ''' NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Each ...Column property returns its field exactly as stored, without creating or
        ''' checking it. The row class passes these DataColumn objects to the DataRow indexer, which
        ''' looks up cells by column object instead of by name; a column object from a different
        ''' table makes the indexer throw ArgumentException.
        ''' </summary>
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        ''' <summary>
        ''' ID and ContractID are the two columns the row class reads as Long, so code that compares
        ''' or sums them should go through the typed row properties rather than the raw cell
        ''' objects.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property ContractIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContractID
            End Get
        End Property
        ''' <summary>
        ''' Name, FirstName, MiddleName, LastName and Suffix are five separate columns. Nothing in
        ''' this class derives Name from the other four or keeps them in step.
        ''' </summary>
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        Public ReadOnly Property MiddleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleName
            End Get
        End Property
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        Public ReadOnly Property SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuffix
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
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property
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
        Public ReadOnly Property Phone3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone3
            End Get
        End Property
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        ''' <summary>
        ''' SSNColumn and SSNCryptColumn are different DataColumn objects. A value written through
        ''' one is not visible through the other.
        ''' </summary>
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property
        Public ReadOnly Property PassportNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassportNo
            End Get
        End Property
        ''' <summary>
        ''' PassportExpirationColumn and PassportExpireColumn are two distinct columns. Bind or read
        ''' whichever one the rest of the program fills, because the other may stay empty.
        ''' </summary>
        Public ReadOnly Property PassportExpirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassportExpiration
            End Get
        End Property
        ''' <summary>
        ''' DLNumberColumn and DLNumberCryptColumn are separate columns, in the same way as the SSN
        ''' pair.
        ''' </summary>
        Public ReadOnly Property DLNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLNumber
            End Get
        End Property
        Public ReadOnly Property DLStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLState
            End Get
        End Property
        Public ReadOnly Property DLClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLClass
            End Get
        End Property
        Public ReadOnly Property DLExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLExpire
            End Get
        End Property
        Public ReadOnly Property MCExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExpire
            End Get
        End Property
        Public ReadOnly Property MVRExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMVRExpire
            End Get
        End Property
        Public ReadOnly Property COVExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOVExpire
            End Get
        End Property
        Public ReadOnly Property PreEmpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreEmp
            End Get
        End Property
        Public ReadOnly Property HireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHireDate
            End Get
        End Property
        ''' <summary>
        ''' Terminated, TermDate and TerminatedReason are three independent columns. Nothing here
        ''' clears or fills one when another changes.
        ''' </summary>
        Public ReadOnly Property TerminatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerminated
            End Get
        End Property
        Public ReadOnly Property TermDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermDate
            End Get
        End Property
        Public ReadOnly Property TerminatedReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerminatedReason
            End Get
        End Property
        Public ReadOnly Property SuspendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuspended
            End Get
        End Property
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        Public ReadOnly Property ImageBlobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageBlob
            End Get
        End Property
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
        Public ReadOnly Property CDLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDL
            End Get
        End Property
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        Public ReadOnly Property PassportExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassportExpire
            End Get
        End Property
        Public ReadOnly Property TWICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTWIC
            End Get
        End Property
        Public ReadOnly Property TWICExpirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTWICExpiration
            End Get
        End Property
        Public ReadOnly Property HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnH
            End Get
        End Property
        Public ReadOnly Property TColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnT
            End Get
        End Property
        Public ReadOnly Property NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN
            End Get
        End Property
        Public ReadOnly Property XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX
            End Get
        End Property
        Public ReadOnly Property PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnP
            End Get
        End Property
        ''' <summary>
        ''' This getter reads the field _columnS instead of a field named like its neighbours. If
        ''' either name is renamed, keep the two paired.
        ''' </summary>
        Public ReadOnly Property SColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnS
            End Get
        End Property
        Public ReadOnly Property RestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictions
            End Get
        End Property
        Public ReadOnly Property HazmatTrainingExpirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHazmatTrainingExpiration
            End Get
        End Property
        ''' <summary>
        ''' The Doc... columns form the largest block. DOCRoadTest keeps an upper-case DOC prefix,
        ''' so a search for the Doc prefix must ignore case to find it.
        ''' </summary>
        Public ReadOnly Property DocApplicationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocApplication
            End Get
        End Property
        Public ReadOnly Property DocEntryLevelTrainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocEntryLevelTraining
            End Get
        End Property
        Public ReadOnly Property DocPrevEmployerRequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocPrevEmployerRequest
            End Get
        End Property
        Public ReadOnly Property DocPreEmployDrugTestResultsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocPreEmployDrugTestResults
            End Get
        End Property
        Public ReadOnly Property DocCCFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocCCF
            End Get
        End Property
        Public ReadOnly Property DocComplianceWCDLRequirementsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocComplianceWCDLRequirements
            End Get
        End Property
        Public ReadOnly Property DocDAPolicyReceiptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocDAPolicyReceipt
            End Get
        End Property
        Public ReadOnly Property DocDAPrevDisclosureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocDAPrevDisclosure
            End Get
        End Property
        Public ReadOnly Property DocStatementOnDutyHoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocStatementOnDutyHours
            End Get
        End Property
        Public ReadOnly Property DocCOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocCOV
            End Get
        End Property
        Public ReadOnly Property DocMVRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocMVR
            End Get
        End Property
        Public ReadOnly Property DocCopyOfDLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocCopyOfDL
            End Get
        End Property
        Public ReadOnly Property DocMedCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocMedCard
            End Get
        End Property
        Public ReadOnly Property DocAnnualMVRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocAnnualMVR
            End Get
        End Property
        Public ReadOnly Property DOCRoadTestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOCRoadTest
            End Get
        End Property
        Public ReadOnly Property HOSRequiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOSRequired
            End Get
        End Property
        Public ReadOnly Property LogRequiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogRequired
            End Get
        End Property
        Public ReadOnly Property IntraInterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntraInter
            End Get
        End Property
        ''' <summary>
        ''' MCMVRExpire is its own column, distinct from both MCExpire and MVRExpire.
        ''' </summary>
        Public ReadOnly Property MCMVRExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCMVRExpire
            End Get
        End Property
        Public ReadOnly Property DocNRCMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocNRCME
            End Get
        End Property
        Public ReadOnly Property ApplicantOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicantOnly
            End Get
        End Property
        Public ReadOnly Property CDLSuspendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLSuspended
            End Get
        End Property
        Public ReadOnly Property OtherDateEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherDateEnabled
            End Get
        End Property
        Public ReadOnly Property OtherDateDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherDateDesc
            End Get
        End Property
        ''' <summary>
        ''' OtherDateEnabled, OtherDateDesc and OtherDate are three separate columns. A row can
        ''' therefore hold a description with a null date, or the reverse.
        ''' </summary>
        Public ReadOnly Property OtherDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherDate
            End Get
        End Property
        Public ReadOnly Property CDLExperienceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLExperience
            End Get
        End Property
        Public ReadOnly Property UnregulatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnregulated
            End Get
        End Property
        Public ReadOnly Property DocMVRReleaseFormColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocMVRReleaseForm
            End Get
        End Property
        Public ReadOnly Property Within100AirMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithin100AirMiles
            End Get
        End Property
        Public ReadOnly Property DocCellPhonePolicyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocCellPhonePolicy
            End Get
        End Property
        Public ReadOnly Property DocHOSPolicyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocHOSPolicy
            End Get
        End Property
        Public ReadOnly Property DAOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAOnly
            End Get
        End Property
        Public ReadOnly Property PreQualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreQual
            End Get
        End Property
        ''' <summary>
        ''' From DPQRequestMade on, most columns come in groups that share a stem: a column named by
        ''' the stem, a ...Date column and a ...By column. The stems are MVRCompleted, PSPCompleted,
        ''' CriminalBackgroundCheckCompleted, DrugTestResultsReceived, InitialReviewSent, ShareFile
        ''' and Complete.
        ''' </summary>
        Public ReadOnly Property DPQRequestMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQRequestMade
            End Get
        End Property
        Public ReadOnly Property DPQMVRCompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQMVRCompleted
            End Get
        End Property
        Public ReadOnly Property DPQMVRCompletedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQMVRCompletedDate
            End Get
        End Property
        Public ReadOnly Property DPQMVRCompletedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQMVRCompletedBy
            End Get
        End Property
        Public ReadOnly Property DPQPSPCompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQPSPCompleted
            End Get
        End Property
        Public ReadOnly Property DPQPSPCompletedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQPSPCompletedDate
            End Get
        End Property
        Public ReadOnly Property DPQPSPCompletedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQPSPCompletedBy
            End Get
        End Property
        Public ReadOnly Property DPQCriminalBackgroundCheckCompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQCriminalBackgroundCheckCompleted
            End Get
        End Property
        Public ReadOnly Property DPQCriminalBackgroundCheckCompletedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQCriminalBackgroundCheckCompletedDate
            End Get
        End Property
        Public ReadOnly Property DPQCriminalBackgroundCheckCompletedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQCriminalBackgroundCheckCompletedBy
            End Get
        End Property
        Public ReadOnly Property DPQDrugTestResultsReceivedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQDrugTestResultsReceived
            End Get
        End Property
        Public ReadOnly Property DPQDrugTestResultsReceivedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQDrugTestResultsReceivedDate
            End Get
        End Property
        Public ReadOnly Property DPQDrugTestResultsReceivedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQDrugTestResultsReceivedBy
            End Get
        End Property
        Public ReadOnly Property DPQInitialReviewSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQInitialReviewSent
            End Get
        End Property
        Public ReadOnly Property DPQInitialReviewSentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQInitialReviewSentDate
            End Get
        End Property
        Public ReadOnly Property DPQInitialReviewSentByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQInitialReviewSentBy
            End Get
        End Property
        Public ReadOnly Property DPQShareFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQShareFile
            End Get
        End Property
        Public ReadOnly Property DPQShareFileDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQShareFileDate
            End Get
        End Property
        Public ReadOnly Property DPQShareFileByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQShareFileBy
            End Get
        End Property
        ''' <summary>
        ''' The SPH columns come in numbered sets: DPQSPH1, DPQSPHDate1 and DPQSPHBy1, then the same
        ''' for 2 and 3. The number sits at the end of each name, not after the stem.
        ''' </summary>
        Public ReadOnly Property DPQSPH1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPH1
            End Get
        End Property
        Public ReadOnly Property DPQSPHDate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPHDate1
            End Get
        End Property
        Public ReadOnly Property DPQSPHBy1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPHBy1
            End Get
        End Property
        Public ReadOnly Property DPQSPH2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPH2
            End Get
        End Property
        Public ReadOnly Property DPQSPHDate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPHDate2
            End Get
        End Property
        Public ReadOnly Property DPQSPHBy2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPHBy2
            End Get
        End Property
        Public ReadOnly Property DPQSPH3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPH3
            End Get
        End Property
        Public ReadOnly Property DPQSPHDate3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPHDate3
            End Get
        End Property
        Public ReadOnly Property DPQSPHBy3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQSPHBy3
            End Get
        End Property
        Public ReadOnly Property DPQCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQComplete
            End Get
        End Property
        Public ReadOnly Property DPQCompleteDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQCompleteDate
            End Get
        End Property
        Public ReadOnly Property DPQCompleteByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQCompleteBy
            End Get
        End Property
        ''' <summary>
        ''' DPQNotHired and DPQHired are independent columns, and no code here makes them exclusive
        ''' of each other. DPQHireDate is also separate from the HireDate column.
        ''' </summary>
        Public ReadOnly Property DPQNotHiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQNotHired
            End Get
        End Property
        Public ReadOnly Property DPQHiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQHired
            End Get
        End Property
        Public ReadOnly Property DPQHireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQHireDate
            End Get
        End Property
        Public ReadOnly Property WebAppIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebAppId
            End Get
        End Property
        ''' <summary>
        ''' SSNCrypt and DLNumberCrypt sit beside SSN and DLNumber as separate columns. Nothing in
        ''' this class copies values between the pairs.
        ''' </summary>
        Public ReadOnly Property SSNCryptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSNCrypt
            End Get
        End Property
        Public ReadOnly Property DLNumberCryptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLNumberCrypt
            End Get
        End Property
        ''' <summary>
        ''' Reads Rows.Count live, like the other table's Count. For an empty table it is 0, and
        ''' Item(0) then throws IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The cast assumes every entry in Rows is a DriverDetailReportDataTableRow. A row of any
        ''' other DataRow class would throw InvalidCastException here.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DriverDetailReportDataTableRow
            Get
                Return CType(Me.Rows(index),DriverDetailReportDataTableRow)
            End Get
        End Property
    End Class
    Partial Public Class DriverDetailReportDataTableRow
        ''' <summary>
        ''' Caches the owning typed table after MyBase.New has attached the row to it. Every
        ''' property and Is/Set...Null method below goes through this field, so a builder from a
        ''' table of another class fails here with InvalidCastException instead of later.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDriverDetailReportDataTable = CType(Me.Table,DriverDetailReportDataTableDataTable)
        End Sub
        ''' <summary>
        ''' CType(Object, String) throws InvalidCastException when the cell holds DBNull, and it
        ''' never turns DBNull into Nothing or an empty string. Read this property only where the
        ''' column is known to be filled, or first test row.IsNull(table.NameColumn).
        ''' </summary>
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.NameColumn),String)
            End Get
            Set(ByVal value As String)
                ' Writing through the DataRow indexer raises RowChanging and RowChanged and
                ' converts the value to the column's DataType. It throws
                ' DeletedRowInaccessibleException on a deleted row, and it throws for a constraint
                ' violation.
                Me(Me.tableDriverDetailReportDataTable.NameColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' With Option Strict Off, CType goes through the Visual Basic conversion helpers. So a
        ''' cell holding the Int32 42, or even the String "42", reads back as 42L, while DBNull
        ''' throws InvalidCastException; call IsIDNull first.
        ''' </summary>
        Public Property ID() As Long
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.IDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableDriverDetailReportDataTable.IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' DataRow.IsNull checks the row's current value for DBNull. The ID getter cannot return a
        ''' null, so this test is the only safe way to learn that the cell is empty before reading
        ''' it.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.IDColumn)
        End Function
        ''' <summary>
        ''' Convert.DBNull is the DBNull.Value singleton. Writing it through the indexer fires the
        ''' same change events as the setter, and it fails if the column does not allow nulls.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableDriverDetailReportDataTable.IDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Uses the same Long conversion as ID. A DBNull cell makes the getter throw
        ''' InvalidCastException, so test with row.IsNull(table.ContractIDColumn) when the column
        ''' can be empty.
        ''' </summary>
        Public Property ContractID() As Long
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.ContractIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableDriverDetailReportDataTable.ContractIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The string properties all follow one pattern: a stored String comes back unchanged, and
        ''' DBNull throws InvalidCastException. The setters store whatever String is passed, with no
        ''' trimming or length check in this class.
        ''' </summary>
        Public Property FirstName() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.FirstNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.FirstNameColumn) = value
            End Set
        End Property
        Public Property MiddleName() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.MiddleNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.MiddleNameColumn) = value
            End Set
        End Property
        Public Property LastName() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.LastNameColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.LastNameColumn) = value
            End Set
        End Property
        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.SuffixColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.SuffixColumn) = value
            End Set
        End Property
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.Address1Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.Address1Column) = value
            End Set
        End Property
        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.Address2Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.Address2Column) = value
            End Set
        End Property
        Public Property City() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.CityColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.CityColumn) = value
            End Set
        End Property
        Public Property State() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.StateColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.StateColumn) = value
            End Set
        End Property
        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.ZipColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.ZipColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Phone1, Phone2 and Phone3 are independent cells. Nothing here orders them, removes
        ''' duplicates or moves a value from Phone2 into an empty Phone1.
        ''' </summary>
        Public Property Phone1() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.Phone1Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.Phone1Column) = value
            End Set
        End Property
        Public Property Phone2() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.Phone2Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.Phone2Column) = value
            End Set
        End Property
        Public Property Phone3() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.Phone3Column),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.Phone3Column) = value
            End Set
        End Property
        Public Property Email() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.EmailColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.EmailColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' CType unboxes a stored DateTime. With Option Strict Off a String cell such as "1/2/2000"
        ''' is also parsed, using the current culture, so the same text can read as different dates
        ''' on differently configured machines; DBNull throws InvalidCastException.
        ''' </summary>
        Public Property DOB() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.DOBColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.DOBColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' After this call the DOB getter throws, and row.IsNull(table.DOBColumn) returns True.
        ''' </summary>
        Public Sub SetDOBNull()
            Me(Me.tableDriverDetailReportDataTable.DOBColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Reads and writes the SSN column only. Changing SSN here leaves SSNCrypt as it was, and
        ''' the reverse holds too.
        ''' </summary>
        Public Property SSN() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.SSNColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.SSNColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' True only for DBNull. A stored empty string counts as not null, so "" passes this test
        ''' and reads back as "".
        ''' </summary>
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.SSNColumn)
        End Function
        Public Sub SetSSNNull()
            Me(Me.tableDriverDetailReportDataTable.SSNColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property PassportNo() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.PassportNoColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.PassportNoColumn) = value
            End Set
        End Property
        Public Function IsPassportNoNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.PassportNoColumn)
        End Function
        Public Sub SetPassportNoNull()
            Me(Me.tableDriverDetailReportDataTable.PassportNoColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Touches PassportExpirationColumn only. PassportExpireColumn is a different cell with its
        ''' own IsPassportExpireNull and SetPassportExpireNull, so a date set here does not show up
        ''' there.
        ''' </summary>
        Public Property PassportExpiration() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.PassportExpirationColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.PassportExpirationColumn) = value
            End Set
        End Property
        Public Function IsPassportExpirationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.PassportExpirationColumn)
        End Function
        Public Sub SetPassportExpirationNull()
            Me(Me.tableDriverDetailReportDataTable.PassportExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Writes DLNumberColumn only. DLNumberCryptColumn has its own SetDLNumberCryptNull, and
        ''' nothing here keeps the two in step.
        ''' </summary>
        Public Property DLNumber() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.DLNumberColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.DLNumberColumn) = value
            End Set
        End Property
        Public Function IsDLNumberNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DLNumberColumn)
        End Function
        Public Sub SetDLNumberNull()
            Me(Me.tableDriverDetailReportDataTable.DLNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property DLState() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.DLStateColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.DLStateColumn) = value
            End Set
        End Property
        Public Function IsDLStateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DLStateColumn)
        End Function
        Public Sub SetDLStateNull()
            Me(Me.tableDriverDetailReportDataTable.DLStateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property DLClass() As String
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.DLClassColumn),String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDriverDetailReportDataTable.DLClassColumn) = value
            End Set
        End Property
        Public Function IsDLClassNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DLClassColumn)
        End Function
        Public Sub SetDLClassNull()
            Me(Me.tableDriverDetailReportDataTable.DLClassColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' DLExpire, MCExpire, MVRExpire and COVExpire return a non-nullable Date, so a missing
        ''' date cannot come back as Nothing. Guard each read with the matching test, for example If
        ''' Not r.IsDLExpireNull() AndAlso r.DLExpire &lt; Today.
        ''' </summary>
        Public Property DLExpire() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.DLExpireColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.DLExpireColumn) = value
            End Set
        End Property
        Public Function IsDLExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DLExpireColumn)
        End Function
        Public Sub SetDLExpireNull()
            Me(Me.tableDriverDetailReportDataTable.DLExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property MCExpire() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.MCExpireColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.MCExpireColumn) = value
            End Set
        End Property
        Public Function IsMCExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.MCExpireColumn)
        End Function
        Public Sub SetMCExpireNull()
            Me(Me.tableDriverDetailReportDataTable.MCExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' MVRExpire is one of three expiry-named columns with MVR in them; MCMVRExpire is separate
        ''' and is cleared by its own method further down.
        ''' </summary>
        Public Property MVRExpire() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.MVRExpireColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.MVRExpireColumn) = value
            End Set
        End Property
        Public Function IsMVRExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.MVRExpireColumn)
        End Function
        Public Sub SetMVRExpireNull()
            Me(Me.tableDriverDetailReportDataTable.MVRExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property COVExpire() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.COVExpireColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.COVExpireColumn) = value
            End Set
        End Property
        Public Function IsCOVExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.COVExpireColumn)
        End Function
        Public Sub SetCOVExpireNull()
            Me(Me.tableDriverDetailReportDataTable.COVExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' With Option Strict Off, CType to Boolean also converts numbers, where 0 gives False and
        ''' any other value gives True, and it converts the strings "True" and "False". DBNull still
        ''' throws, so pair every read with IsPreEmpNull.
        ''' </summary>
        Public Property PreEmp() As Boolean
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.PreEmpColumn),Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableDriverDetailReportDataTable.PreEmpColumn) = value
            End Set
        End Property
        Public Function IsPreEmpNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.PreEmpColumn)
        End Function
        Public Sub SetPreEmpNull()
            Me(Me.tableDriverDetailReportDataTable.PreEmpColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Like the other Date getters, this throws for DBNull. HireDate is also a different column
        ''' from DPQHireDate.
        ''' </summary>
        Public Property HireDate() As Date
            Get
                Return CType(Me(Me.tableDriverDetailReportDataTable.HireDateColumn),Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDriverDetailReportDataTable.HireDateColumn) = value
            End Set
        End Property
        Public Function IsHireDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.HireDateColumn)
        End Function
        Public Sub SetHireDateNull()
            Me(Me.tableDriverDetailReportDataTable.HireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The Is...Null and Set...Null pairs below all have one shape: they test with
        ''' DataRow.IsNull on the column object and clear the cell by writing Convert.DBNull through
        ''' the indexer. Each clear is an ordinary edit that fires the change events.
        ''' </summary>
        Public Function IsTerminatedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.TerminatedColumn)
        End Function
        Public Sub SetTerminatedNull()
            Me(Me.tableDriverDetailReportDataTable.TerminatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTermDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.TermDateColumn)
        End Function
        Public Sub SetTermDateNull()
            Me(Me.tableDriverDetailReportDataTable.TermDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Clearing TerminatedReason leaves Terminated and TermDate as they are. To blank all
        ''' three, call each Set...Null method.
        ''' </summary>
        Public Function IsTerminatedReasonNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.TerminatedReasonColumn)
        End Function
        Public Sub SetTerminatedReasonNull()
            Me(Me.tableDriverDetailReportDataTable.TerminatedReasonColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSuspendedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.SuspendedColumn)
        End Function
        Public Sub SetSuspendedNull()
            Me(Me.tableDriverDetailReportDataTable.SuspendedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' IsNotesNull is True only for DBNull. An empty string stored in Notes counts as filled.
        ''' </summary>
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.NotesColumn)
        End Function
        Public Sub SetNotesNull()
            Me(Me.tableDriverDetailReportDataTable.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' A stored zero-length value is not null to DataRow.IsNull. Only DBNull makes
        ''' IsImageBlobNull return True.
        ''' </summary>
        Public Function IsImageBlobNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.ImageBlobColumn)
        End Function
        Public Sub SetImageBlobNull()
            Me(Me.tableDriverDetailReportDataTable.ImageBlobColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEnteredByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.EnteredByColumn)
        End Function
        ''' <summary>
        ''' Like any write, this moves an Unchanged row to RowState Modified, so a later save sees
        ''' the row as changed even if only this audit-named cell was cleared.
        ''' </summary>
        Public Sub SetEnteredByNull()
            Me(Me.tableDriverDetailReportDataTable.EnteredByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEnteredDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.EnteredDateColumn)
        End Function
        Public Sub SetEnteredDateNull()
            Me(Me.tableDriverDetailReportDataTable.EnteredDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEditedByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.EditedByColumn)
        End Function
        Public Sub SetEditedByNull()
            Me(Me.tableDriverDetailReportDataTable.EditedByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEditedDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.EditedDateColumn)
        End Function
        Public Sub SetEditedDateNull()
            ' Clearing EditedDate does not touch EnteredDate, EditedBy or EnteredBy. Each of the
            ' four cells is cleared by its own call.
            Me(Me.tableDriverDetailReportDataTable.EditedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCDLNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.CDLColumn)
        End Function
        Public Sub SetCDLNull()
            Me(Me.tableDriverDetailReportDataTable.CDLColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableDriverDetailReportDataTable.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests PassportExpireColumn, not PassportExpirationColumn. A row can be null here while
        ''' IsPassportExpirationNull is False.
        ''' </summary>
        Public Function IsPassportExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.PassportExpireColumn)
        End Function
        Public Sub SetPassportExpireNull()
            Me(Me.tableDriverDetailReportDataTable.PassportExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTWICNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.TWICColumn)
        End Function
        Public Sub SetTWICNull()
            Me(Me.tableDriverDetailReportDataTable.TWICColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTWICExpirationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.TWICExpirationColumn)
        End Function
        Public Sub SetTWICExpirationNull()
            Me(Me.tableDriverDetailReportDataTable.TWICExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsHNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.HColumn)
        End Function
        Public Sub SetHNull()
            Me(Me.tableDriverDetailReportDataTable.HColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.TColumn)
        End Function
        Public Sub SetTNull()
            Me(Me.tableDriverDetailReportDataTable.TColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsNNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.NColumn)
        End Function
        Public Sub SetNNull()
            Me(Me.tableDriverDetailReportDataTable.NColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.XColumn)
        End Function
        Public Sub SetXNull()
            Me(Me.tableDriverDetailReportDataTable.XColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.PColumn)
        End Function
        Public Sub SetPNull()
            Me(Me.tableDriverDetailReportDataTable.PColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.SColumn)
        End Function
        Public Sub SetSNull()
            Me(Me.tableDriverDetailReportDataTable.SColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRestrictionsNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.RestrictionsColumn)
        End Function
        Public Sub SetRestrictionsNull()
            Me(Me.tableDriverDetailReportDataTable.RestrictionsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' HazmatTrainingExpiration is read here only for a null test. Its value comes through the
        ''' base indexer, for example row(table.HazmatTrainingExpirationColumn).
        ''' </summary>
        Public Function IsHazmatTrainingExpirationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.HazmatTrainingExpirationColumn)
        End Function
        Public Sub SetHazmatTrainingExpirationNull()
            Me(Me.tableDriverDetailReportDataTable.HazmatTrainingExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The Doc... null tests check each cell on its own. A row can have any mix of null and
        ''' filled Doc columns, and nothing here counts or requires them.
        ''' </summary>
        Public Function IsDocApplicationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocApplicationColumn)
        End Function
        Public Sub SetDocApplicationNull()
            Me(Me.tableDriverDetailReportDataTable.DocApplicationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocEntryLevelTrainingNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocEntryLevelTrainingColumn)
        End Function
        Public Sub SetDocEntryLevelTrainingNull()
            Me(Me.tableDriverDetailReportDataTable.DocEntryLevelTrainingColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocPrevEmployerRequestNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocPrevEmployerRequestColumn)
        End Function
        Public Sub SetDocPrevEmployerRequestNull()
            Me(Me.tableDriverDetailReportDataTable.DocPrevEmployerRequestColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocPreEmployDrugTestResultsNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocPreEmployDrugTestResultsColumn)
        End Function
        Public Sub SetDocPreEmployDrugTestResultsNull()
            Me(Me.tableDriverDetailReportDataTable.DocPreEmployDrugTestResultsColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocCCFNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocCCFColumn)
        End Function
        Public Sub SetDocCCFNull()
            Me(Me.tableDriverDetailReportDataTable.DocCCFColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocComplianceWCDLRequirementsNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocComplianceWCDLRequirementsColumn)
        End Function
        Public Sub SetDocComplianceWCDLRequirementsNull()
            Me(Me.tableDriverDetailReportDataTable.DocComplianceWCDLRequirementsColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocDAPolicyReceiptNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocDAPolicyReceiptColumn)
        End Function
        Public Sub SetDocDAPolicyReceiptNull()
            Me(Me.tableDriverDetailReportDataTable.DocDAPolicyReceiptColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocDAPrevDisclosureNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocDAPrevDisclosureColumn)
        End Function
        Public Sub SetDocDAPrevDisclosureNull()
            Me(Me.tableDriverDetailReportDataTable.DocDAPrevDisclosureColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocStatementOnDutyHoursNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocStatementOnDutyHoursColumn)
        End Function
        Public Sub SetDocStatementOnDutyHoursNull()
            Me(Me.tableDriverDetailReportDataTable.DocStatementOnDutyHoursColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocCOVNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocCOVColumn)
        End Function
        Public Sub SetDocCOVNull()
            Me(Me.tableDriverDetailReportDataTable.DocCOVColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocMVRNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocMVRColumn)
        End Function
        Public Sub SetDocMVRNull()
            Me(Me.tableDriverDetailReportDataTable.DocMVRColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocCopyOfDLNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocCopyOfDLColumn)
        End Function
        Public Sub SetDocCopyOfDLNull()
            Me(Me.tableDriverDetailReportDataTable.DocCopyOfDLColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocMedCardNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocMedCardColumn)
        End Function
        Public Sub SetDocMedCardNull()
            Me(Me.tableDriverDetailReportDataTable.DocMedCardColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocAnnualMVRNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocAnnualMVRColumn)
        End Function
        Public Sub SetDocAnnualMVRNull()
            Me(Me.tableDriverDetailReportDataTable.DocAnnualMVRColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The method names keep the DOC spelling of the column, IsDOCRoadTestNull and
        ''' SetDOCRoadTestNull, unlike the Doc... methods around them.
        ''' </summary>
        Public Function IsDOCRoadTestNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DOCRoadTestColumn)
        End Function
        Public Sub SetDOCRoadTestNull()
            Me(Me.tableDriverDetailReportDataTable.DOCRoadTestColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsHOSRequiredNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.HOSRequiredColumn)
        End Function
        Public Sub SetHOSRequiredNull()
            Me(Me.tableDriverDetailReportDataTable.HOSRequiredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLogRequiredNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.LogRequiredColumn)
        End Function
        Public Sub SetLogRequiredNull()
            Me(Me.tableDriverDetailReportDataTable.LogRequiredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsIntraInterNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.IntraInterColumn)
        End Function
        Public Sub SetIntraInterNull()
            Me(Me.tableDriverDetailReportDataTable.IntraInterColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Tests MCMVRExpireColumn, which is neither MCExpire nor MVRExpire. Clearing one of those
        ''' three leaves the other two as they are.
        ''' </summary>
        Public Function IsMCMVRExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.MCMVRExpireColumn)
        End Function
        Public Sub SetMCMVRExpireNull()
            Me(Me.tableDriverDetailReportDataTable.MCMVRExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocNRCMENull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocNRCMEColumn)
        End Function
        Public Sub SetDocNRCMENull()
            Me(Me.tableDriverDetailReportDataTable.DocNRCMEColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsApplicantOnlyNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.ApplicantOnlyColumn)
        End Function
        Public Sub SetApplicantOnlyNull()
            Me(Me.tableDriverDetailReportDataTable.ApplicantOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' CDLSuspended is a separate column from Suspended and from CDL. Each one has its own null
        ''' test and its own clear method.
        ''' </summary>
        Public Function IsCDLSuspendedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.CDLSuspendedColumn)
        End Function
        Public Sub SetCDLSuspendedNull()
            Me(Me.tableDriverDetailReportDataTable.CDLSuspendedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsOtherDateEnabledNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.OtherDateEnabledColumn)
        End Function
        Public Sub SetOtherDateEnabledNull()
            Me(Me.tableDriverDetailReportDataTable.OtherDateEnabledColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsOtherDateDescNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.OtherDateDescColumn)
        End Function
        Public Sub SetOtherDateDescNull()
            Me(Me.tableDriverDetailReportDataTable.OtherDateDescColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Clearing OtherDate leaves OtherDateEnabled and OtherDateDesc untouched. The three cells
        ''' are independent.
        ''' </summary>
        Public Function IsOtherDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.OtherDateColumn)
        End Function
        Public Sub SetOtherDateNull()
            Me(Me.tableDriverDetailReportDataTable.OtherDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCDLExperienceNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.CDLExperienceColumn)
        End Function
        Public Sub SetCDLExperienceNull()
            Me(Me.tableDriverDetailReportDataTable.CDLExperienceColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsUnregulatedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.UnregulatedColumn)
        End Function
        Public Sub SetUnregulatedNull()
            Me(Me.tableDriverDetailReportDataTable.UnregulatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocMVRReleaseFormNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocMVRReleaseFormColumn)
        End Function
        Public Sub SetDocMVRReleaseFormNull()
            Me(Me.tableDriverDetailReportDataTable.DocMVRReleaseFormColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsWithin100AirMilesNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.Within100AirMilesColumn)
        End Function
        Public Sub SetWithin100AirMilesNull()
            Me(Me.tableDriverDetailReportDataTable.Within100AirMilesColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocCellPhonePolicyNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocCellPhonePolicyColumn)
        End Function
        Public Sub SetDocCellPhonePolicyNull()
            Me(Me.tableDriverDetailReportDataTable.DocCellPhonePolicyColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDocHOSPolicyNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DocHOSPolicyColumn)
        End Function
        Public Sub SetDocHOSPolicyNull()
            Me(Me.tableDriverDetailReportDataTable.DocHOSPolicyColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDAOnlyNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DAOnlyColumn)
        End Function
        Public Sub SetDAOnlyNull()
            Me(Me.tableDriverDetailReportDataTable.DAOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPreQualNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.PreQualColumn)
        End Function
        Public Sub SetPreQualNull()
            Me(Me.tableDriverDetailReportDataTable.PreQualColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Each DPQ group has three nullable cells: the stem, its Date and its By. Setting one to
        ''' null does not clear its siblings, so clearing a whole group takes three Set...Null
        ''' calls.
        ''' </summary>
        Public Function IsDPQRequestMadeNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQRequestMadeColumn)
        End Function
        Public Sub SetDPQRequestMadeNull()
            Me(Me.tableDriverDetailReportDataTable.DPQRequestMadeColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' For example, after SetDPQMVRCompletedNull alone, IsDPQMVRCompletedDateNull and
        ''' IsDPQMVRCompletedByNull keep returning whatever they returned before.
        ''' </summary>
        Public Function IsDPQMVRCompletedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQMVRCompletedColumn)
        End Function
        Public Sub SetDPQMVRCompletedNull()
            Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQMVRCompletedDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQMVRCompletedDateColumn)
        End Function
        Public Sub SetDPQMVRCompletedDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQMVRCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQMVRCompletedByColumn)
        End Function
        Public Sub SetDPQMVRCompletedByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQPSPCompletedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQPSPCompletedColumn)
        End Function
        Public Sub SetDPQPSPCompletedNull()
            Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQPSPCompletedDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQPSPCompletedDateColumn)
        End Function
        Public Sub SetDPQPSPCompletedDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQPSPCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQPSPCompletedByColumn)
        End Function
        Public Sub SetDPQPSPCompletedByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCriminalBackgroundCheckCompletedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedColumn)
        End Function
        Public Sub SetDPQCriminalBackgroundCheckCompletedNull()
            Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCriminalBackgroundCheckCompletedDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedDateColumn)
        End Function
        Public Sub SetDPQCriminalBackgroundCheckCompletedDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCriminalBackgroundCheckCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedByColumn)
        End Function
        Public Sub SetDPQCriminalBackgroundCheckCompletedByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQDrugTestResultsReceivedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedColumn)
        End Function
        Public Sub SetDPQDrugTestResultsReceivedNull()
            Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQDrugTestResultsReceivedDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedDateColumn)
        End Function
        Public Sub SetDPQDrugTestResultsReceivedDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQDrugTestResultsReceivedByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedByColumn)
        End Function
        Public Sub SetDPQDrugTestResultsReceivedByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQInitialReviewSentNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentColumn)
        End Function
        Public Sub SetDPQInitialReviewSentNull()
            Me(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQInitialReviewSentDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentDateColumn)
        End Function
        Public Sub SetDPQInitialReviewSentDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQInitialReviewSentByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentByColumn)
        End Function
        Public Sub SetDPQInitialReviewSentByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQShareFileNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQShareFileColumn)
        End Function
        Public Sub SetDPQShareFileNull()
            Me(Me.tableDriverDetailReportDataTable.DPQShareFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQShareFileDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQShareFileDateColumn)
        End Function
        Public Sub SetDPQShareFileDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQShareFileDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQShareFileByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQShareFileByColumn)
        End Function
        Public Sub SetDPQShareFileByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQShareFileByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The SPH sets follow the same three-cell rule: clearing DPQSPH1 leaves DPQSPHDate1 and
        ''' DPQSPHBy1 as they were, and sets 2 and 3 are likewise independent.
        ''' </summary>
        Public Function IsDPQSPH1Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPH1Column)
        End Function
        Public Sub SetDPQSPH1Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPH1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHDate1Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPHDate1Column)
        End Function
        Public Sub SetDPQSPHDate1Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPHDate1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHBy1Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPHBy1Column)
        End Function
        Public Sub SetDPQSPHBy1Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPHBy1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPH2Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPH2Column)
        End Function
        Public Sub SetDPQSPH2Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPH2Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHDate2Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPHDate2Column)
        End Function
        Public Sub SetDPQSPHDate2Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPHDate2Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHBy2Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPHBy2Column)
        End Function
        Public Sub SetDPQSPHBy2Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPHBy2Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPH3Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPH3Column)
        End Function
        Public Sub SetDPQSPH3Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPH3Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHDate3Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPHDate3Column)
        End Function
        Public Sub SetDPQSPHDate3Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPHDate3Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHBy3Null() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQSPHBy3Column)
        End Function
        Public Sub SetDPQSPHBy3Null()
            Me(Me.tableDriverDetailReportDataTable.DPQSPHBy3Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCompleteNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQCompleteColumn)
        End Function
        Public Sub SetDPQCompleteNull()
            Me(Me.tableDriverDetailReportDataTable.DPQCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCompleteDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQCompleteDateColumn)
        End Function
        Public Sub SetDPQCompleteDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQCompleteDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCompleteByNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQCompleteByColumn)
        End Function
        Public Sub SetDPQCompleteByNull()
            Me(Me.tableDriverDetailReportDataTable.DPQCompleteByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' DPQNotHired and DPQHired are cleared separately. A row may have both null, one filled,
        ''' or both filled.
        ''' </summary>
        Public Function IsDPQNotHiredNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQNotHiredColumn)
        End Function
        Public Sub SetDPQNotHiredNull()
            Me(Me.tableDriverDetailReportDataTable.DPQNotHiredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQHiredNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQHiredColumn)
        End Function
        Public Sub SetDPQHiredNull()
            Me(Me.tableDriverDetailReportDataTable.DPQHiredColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQHireDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DPQHireDateColumn)
        End Function
        Public Sub SetDPQHireDateNull()
            Me(Me.tableDriverDetailReportDataTable.DPQHireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' WebAppId can be cleared like any other cell. Nothing in this class reads it as a key or
        ''' checks it for uniqueness.
        ''' </summary>
        Public Function IsWebAppIdNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.WebAppIdColumn)
        End Function
        Public Sub SetWebAppIdNull()
            Me(Me.tableDriverDetailReportDataTable.WebAppIdColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Clearing SSNCrypt leaves SSN unchanged, and SetSSNNull leaves SSNCrypt unchanged.
        ''' </summary>
        Public Function IsSSNCryptNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.SSNCryptColumn)
        End Function
        Public Sub SetSSNCryptNull()
            Me(Me.tableDriverDetailReportDataTable.SSNCryptColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDLNumberCryptNull() As Boolean
            Return Me.IsNull(Me.tableDriverDetailReportDataTable.DLNumberCryptColumn)
        End Function
        Public Sub SetDLNumberCryptNull()
            Me(Me.tableDriverDetailReportDataTable.DLNumberCryptColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class DriverDetailReportDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' The row and the action are fixed at construction and exposed read-only, with the same
        ''' shape as the other table's event args.
        ''' </summary>
        Private eventRow As DriverDetailReportDataTableRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Stores its arguments without checks. A Nothing row is kept, and handlers then get
        ''' Nothing from Row.
        ''' </summary>
        Public Sub New(ByVal row As DriverDetailReportDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As DriverDetailReportDataTableRow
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
    ''' Signature for typed row-change handlers of DriverDetailReportDataTable, with the typed args
    ''' above as e.
    ''' </summary>
    Public Delegate Sub DriverDetailReportDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As DriverDetailReportDataTableRowChangeEvent)
    ''' <summary>
    ''' BeginInit and EndInit bracket InitClass, so the DataSet can postpone finishing relations and
    ''' constraints added during initialization until EndInit. Both tables therefore exist and are
    ''' in Tables before anything uses the DataSet.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' Holds the same instance that InitClass adds to Tables, so this property and
    ''' Tables("DiverDetailReport2DataTable") return one object.
    ''' </summary>
    Private tableDiverDetailReport2DataTable As DiverDetailReport2DataTableDataTable
    ''' <summary>
    ''' Read-only: callers reach the table through this property or through Tables, and cannot swap
    ''' in another table this way.
    ''' </summary>
    Public ReadOnly Property DiverDetailReport2DataTable() As DiverDetailReport2DataTableDataTable
        Get
            Return Me.tableDiverDetailReport2DataTable
        End Get
    End Property
    ''' <summary>
    ''' Holds the instance InitClass adds to Tables second. Replacing the field would make this
    ''' property and Tables("DriverDetailReportDataTable") return different objects.
    ''' </summary>
    Private tableDriverDetailReportDataTable As DriverDetailReportDataTableDataTable
    Public ReadOnly Property DriverDetailReportDataTable() As DriverDetailReportDataTableDataTable
        Get
            Return Me.tableDriverDetailReportDataTable
        End Get
    End Property
    ''' <summary>
    ''' Runs once, from the constructor. It names the DataSet, sets constraint checking, and then
    ''' creates and adds both tables in a fixed order.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName is the root element name used when the DataSet is written to or read from
        ' XML.
        Me.DataSetName = "dsDriverDetailReport"
        ' With EnforceConstraints True, unique and foreign-key constraints are checked as rows
        ' change. A violation throws ConstraintException instead of leaving conflicting rows in
        ' the tables.
        Me.EnforceConstraints = True
        ' Each table is created and then added. Tables.Add throws DuplicateNameException if a
        ' table of the same name is already present, and adding this table first makes it
        ' Tables(0).
        Me.tableDiverDetailReport2DataTable = New DiverDetailReport2DataTableDataTable()
        MyBase.Tables.Add(Me.tableDiverDetailReport2DataTable)
        ' Added second, so it is Tables(1). Its constructor has already named it
        ' "DriverDetailReportDataTable", and that name becomes its key in Tables.
        Me.tableDriverDetailReportDataTable = New DriverDetailReportDataTableDataTable()
        MyBase.Tables.Add(Me.tableDriverDetailReportDataTable)
    End Sub
End Class
