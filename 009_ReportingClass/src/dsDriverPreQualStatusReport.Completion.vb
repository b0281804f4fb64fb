' Completes the typed DataSet dsDriverPreQualStatusReport whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsDriverPreQualStatusReport
    Partial Public Class DataTable1DataTable
        ''' <summary>
        ''' Defines a typed ADO.NET DataSet that holds one table, DataTable1, and lets callers reach
        ''' its columns, rows and null checks through named members instead of string lookups. The
        ''' DataSet constructor runs InitClass, which creates a DataTable1DataTable and adds it to
        ''' Tables. The table's own constructor runs its InitClass between BeginInit and EndInit,
        ''' and InitVars then stores each DataColumn, found by name, in a private field. The column
        ''' properties return those cached fields, and every Is...Null and Set...Null pair on
        ''' DataTable1Row reaches its column through them. So InitVars must have run against the
        ''' current Columns collection before any row helper is used, which is why Clone calls it
        ''' again. Row events carry a DataTable1RowChangeEvent, which pairs a row with a
        ''' DataRowAction.
        ''' </summary>
        Private columnContractID As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnFirstName As Global.System.Data.DataColumn
        Private columnMiddleName As Global.System.Data.DataColumn
        Private columnLastName As Global.System.Data.DataColumn
        Private columnSuffix As Global.System.Data.DataColumn
        ''' <summary>
        ''' The address, phone and email fields follow the same pattern as the name fields above:
        ''' each holds a DataColumn owned by MyBase.Columns. Each stays Nothing until InitVars finds
        ''' a column of the matching name.
        ''' </summary>
        Private columnDAddress1 As Global.System.Data.DataColumn
        Private columnDAddress2 As Global.System.Data.DataColumn
        Private columnDCity As Global.System.Data.DataColumn
        Private columnDState As Global.System.Data.DataColumn
        Private columnDZip As Global.System.Data.DataColumn
        Private columnDPhone1 As Global.System.Data.DataColumn
        Private columnDPhone2 As Global.System.Data.DataColumn
        Private columnDEmail As Global.System.Data.DataColumn
        Private columnDOB As Global.System.Data.DataColumn
        Private columnPassportNo As Global.System.Data.DataColumn
        Private columnPassportExpiration As Global.System.Data.DataColumn
        ''' <summary>
        ''' The DL fields are cached in the same way. As with every field here, the table's Columns
        ''' collection owns the DataColumn; the field is only a shortcut to it and must be refreshed
        ''' whenever that collection is replaced.
        ''' </summary>
        Private columnDLNumber As Global.System.Data.DataColumn
        Private columnDLState As Global.System.Data.DataColumn
        Private columnDLClass As Global.System.Data.DataColumn
        Private columnDLExpire As Global.System.Data.DataColumn
        Private columnMCExpire As Global.System.Data.DataColumn
        Private columnCOVExpire As Global.System.Data.DataColumn
        Private columnPreEmp As Global.System.Data.DataColumn
        Private columnHireDate As Global.System.Data.DataColumn
        Private columnTerminated As Global.System.Data.DataColumn
        Private columnTermDate As Global.System.Data.DataColumn
        Private columnTerminatedReason As Global.System.Data.DataColumn
        Private columnSuspended As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnEnteredBy As Global.System.Data.DataColumn
        Private columnEnteredDate As Global.System.Data.DataColumn
        Private columnEditedBy As Global.System.Data.DataColumn
        Private columnEditedDate As Global.System.Data.DataColumn
        Private columnMVRExpire As Global.System.Data.DataColumn
        Private columnCDL As Global.System.Data.DataColumn
        Private columnDOTNumber As Global.System.Data.DataColumn
        ''' <summary>
        ''' These one-letter fields are bound by InitVars to the columns literally named "H", "T",
        ''' "N", "X", "P" and "S". Only the string keys in InitVars tie them to the schema.
        ''' </summary>
        Private columnH As Global.System.Data.DataColumn
        Private columnT As Global.System.Data.DataColumn
        Private columnN As Global.System.Data.DataColumn
        Private columnX As Global.System.Data.DataColumn
        Private columnP As Global.System.Data.DataColumn
        ''' <summary>
        ''' This is the only field with a leading underscore. SColumn returns it and InitVars fills
        ''' it from the column named "S", so a rename has to change both places together.
        ''' </summary>
        Private _columnS As Global.System.Data.DataColumn
        Private columnRestrictions As Global.System.Data.DataColumn
        ''' <summary>
        ''' From here the DPQ columns mostly come in sets named X, XDate and XBy, and the DPQSPH
        ''' sets are numbered 1 to 3. Each set is three separate columns, with no shared state or
        ''' link between them.
        ''' </summary>
        Private columnDPQRequestMade As Global.System.Data.DataColumn
        Private columnDPQMVRCompleted As Global.System.Data.DataColumn
        Private columnDPQMVRCompletedDate As Global.System.Data.DataColumn
        Private columnDPQMVRCompletedBy As Global.System.Data.DataColumn
        Private columnDPQPSPCompleted As Global.System.Data.DataColumn
        Private columnDPQPSPCompletedDate As Global.System.Data.DataColumn
        Private columnDPQPSPCompletedBy As Global.System.Data.DataColumn
        Private columnDPQCriminalBackgroundCheckCompleted As Global.System.Data.DataColumn
        Private columnDPQCriminalBackgroundCheckCompletedDate As Global.System.Data.DataColumn
        Private columnDPQCriminalBackgroundCheckCompletedBy As Global.System.Data.DataColumn
        Private columnDPQDrugTestResultsReceived As Global.System.Data.DataColumn
        Private columnDPQDrugTestResultsReceivedDate As Global.System.Data.DataColumn
        Private columnDPQDrugTestResultsReceivedBy As Global.System.Data.DataColumn
        Private columnDPQInitialReviewSent As Global.System.Data.DataColumn
        Private columnDPQInitialReviewSentDate As Global.System.Data.DataColumn
        Private columnDPQInitialReviewSentBy As Global.System.Data.DataColumn
        Private columnDPQShareFile As Global.System.Data.DataColumn
        Private columnDPQShareFileDate As Global.System.Data.DataColumn
        Private columnDPQShareFileBy As Global.System.Data.DataColumn
        ''' <summary>
        ''' The three numbered DPQSPH sets keep the number at different places in their names:
        ''' DPQSPH1, DPQSPHDate1, DPQSPHBy1. The InitVars keys must match these spellings exactly.
        ''' </summary>
        Private columnDPQSPH1 As Global.System.Data.DataColumn
        Private columnDPQSPHDate1 As Global.System.Data.DataColumn
        Private columnDPQSPHBy1 As Global.System.Data.DataColumn
        Private columnDPQSPH2 As Global.System.Data.DataColumn
        Private columnDPQSPHDate2 As Global.System.Data.DataColumn
        Private columnDPQSPHBy2 As Global.System.Data.DataColumn
        Private columnDPQSPH3 As Global.System.Data.DataColumn
        Private columnDPQSPHDate3 As Global.System.Data.DataColumn
        Private columnDPQSPHBy3 As Global.System.Data.DataColumn
        Private columnDPQComplete As Global.System.Data.DataColumn
        Private columnDPQCompleteDate As Global.System.Data.DataColumn
        Private columnDPQCompleteBy As Global.System.Data.DataColumn
        Private columnSSN As Global.System.Data.DataColumn
        Private columnDPQDACHStatus As Global.System.Data.DataColumn
        ''' <summary>
        ''' Builds a standalone table named "DataTable1". InitClass runs inside the
        ''' BeginInit/EndInit bracket so the table treats its whole setup as one initialization
        ''' phase that EndInit closes.
        ''' </summary>
        Public Sub New()
            ' The name is set first, so the table already carries it when InitClass runs and when
            ' the DataSet adds it to Tables, where lookups by name use it.
            Me.TableName = "DataTable1"
            ' BeginInit and EndInit must stay paired. If InitClass throws between them, the table
            ' is left in its initializing state.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes only the TableName of the given table; no columns or rows are copied. InitVars
        ''' then binds the fields to whatever columns this new instance's own Columns collection
        ''' holds, by name. Passing Nothing fails with a NullReferenceException on the next line.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Returns the cached field as it stands. The result is Nothing until InitVars has run
        ''' against a schema that contains "ContractID"; after that, every call returns the same
        ''' DataColumn object. Every column property below works the same way, and the row helpers
        ''' read them on each call.
        ''' </summary>
        Public ReadOnly Property ContractIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContractID
            End Get
        End Property
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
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
        ''' <summary>
        ''' The same pattern holds for every property below: no lookup happens on access, so the
        ''' field is only as current as the last InitVars call.
        ''' </summary>
        Public ReadOnly Property DAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAddress1
            End Get
        End Property
        Public ReadOnly Property DAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAddress2
            End Get
        End Property
        Public ReadOnly Property DCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCity
            End Get
        End Property
        Public ReadOnly Property DStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDState
            End Get
        End Property
        Public ReadOnly Property DZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDZip
            End Get
        End Property
        Public ReadOnly Property DPhone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPhone1
            End Get
        End Property
        Public ReadOnly Property DPhone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPhone2
            End Get
        End Property
        Public ReadOnly Property DEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEmail
            End Get
        End Property
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        Public ReadOnly Property PassportNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassportNo
            End Get
        End Property
        Public ReadOnly Property PassportExpirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassportExpiration
            End Get
        End Property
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
        Public ReadOnly Property MVRExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMVRExpire
            End Get
        End Property
        Public ReadOnly Property CDLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDL
            End Get
        End Property
        Public ReadOnly Property DOTNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOTNumber
            End Get
        End Property
        ''' <summary>
        ''' H, T, N, X and P return columns named by a single letter. What they hold is decided by
        ''' whatever fills the table, not by this code.
        ''' </summary>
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
        ''' Returns _columnS, which InitVars fills from the column "S". IsSNull and SetSNull on the
        ''' row depend on this property returning that column.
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
        ''' <summary>
        ''' The DPQ column properties follow the order of their fields. Each set's flag, date and
        ''' "By" column are exposed separately, so a caller that clears one set has to call all
        ''' three row setters.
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
        ''' Like every other column property, this one only returns the DataColumn object. Row
        ''' values are read through the DataRow indexer or IsSSNNull.
        ''' </summary>
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property
        ''' <summary>
        ''' This is the last column property; InitVars binds its field from "DPQDACHStatus" as its
        ''' final step.
        ''' </summary>
        Public ReadOnly Property DPQDACHStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQDACHStatus
            End Get
        End Property
        ''' <summary>
        ''' Passes through Rows.Count: an empty table returns 0, and after three rows are added it
        ''' returns 3. Rows that are marked Deleted but not yet accepted are still in Rows, so they
        ''' still count.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Index is zero-based and goes straight to Rows. With 3 rows, Item(2) is the third row and
        ''' Item(3) throws from the Rows collection. CType fails with an InvalidCastException if the
        ''' stored DataRow is not a DataTable1Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DataTable1Row
            Get
                ' The cast is needed because Rows stores plain DataRow references; this is what
                ' gives callers the typed row.
                Return CType(Me.Rows(index),DataTable1Row)
            End Get
        End Property
        ''' <summary>
        ''' The four events share one handler signature whose argument carries the affected
        ''' DataTable1Row and its DataRowAction. Nothing shown here raises them, so subscribers
        ''' depend on whatever code raises them.
        ''' </summary>
        Public Event DataTable1RowChanging As DataTable1RowChangeEventHandler
        Public Event DataTable1RowChanged As DataTable1RowChangeEventHandler
        ''' <summary>
        ''' The Deleting and Deleted pair mirrors Changing and Changed for removals; subscribers
        ''' receive the same DataTable1RowChangeEvent shape for both.
        ''' </summary>
        Public Event DataTable1RowDeleting As DataTable1RowChangeEventHandler
        Public Event DataTable1RowDeleted As DataTable1RowChangeEventHandler
        ''' <summary>
        ''' Adds an existing typed row through Rows.Add, so the usual DataTable rules apply. A row
        ''' that already belongs to a table raises an ArgumentException, and with EnforceConstraints
        ''' on, a constraint violation on add raises an exception and the row is not added.
        ''' </summary>
        Public Overloads Sub AddDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Produces a copy with the same schema and no rows. The base Clone builds the new instance
        ''' through CreateInstance and gives it its own column objects.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base method returns a DataTable; the cast works because CreateInstance always
            ' returns a DataTable1DataTable.
            Dim cln As DataTable1DataTable = CType(MyBase.Clone,DataTable1DataTable)
            ' Rebinds the copy's cached fields to the copy's own Columns entries. Without this
            ' call, the copy's column properties and row helpers would not be guaranteed to refer
            ' to the copy's columns.
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' DataTable calls this whenever it needs a fresh instance of the same type, as in Clone.
        ''' Returning the typed class keeps copies typed, and its constructor gives them the name
        ''' "DataTable1".
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTable1DataTable()
        End Function
        ''' <summary>
        ''' Looks up every column by its exact name in MyBase.Columns and stores the result in the
        ''' matching field. The DataColumnCollection string indexer returns Nothing for a missing
        ''' name, so a schema without, say, "DOB" leaves columnDOB as Nothing with no error here.
        ''' The failure then surfaces later, when IsDOBNull or SetDOBNull passes that Nothing to the
        ''' DataRow.
        ''' </summary>
        Friend Sub InitVars()
            ' The order of assignments does not matter, because each lookup is independent; a
            ' column can be added anywhere in this list as long as its field and property exist.
            Me.columnContractID = MyBase.Columns("ContractID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnID = MyBase.Columns("ID")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleName = MyBase.Columns("MiddleName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnDAddress1 = MyBase.Columns("DAddress1")
            Me.columnDAddress2 = MyBase.Columns("DAddress2")
            Me.columnDCity = MyBase.Columns("DCity")
            Me.columnDState = MyBase.Columns("DState")
            Me.columnDZip = MyBase.Columns("DZip")
            Me.columnDPhone1 = MyBase.Columns("DPhone1")
            Me.columnDPhone2 = MyBase.Columns("DPhone2")
            Me.columnDEmail = MyBase.Columns("DEmail")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnPassportNo = MyBase.Columns("PassportNo")
            Me.columnPassportExpiration = MyBase.Columns("PassportExpiration")
            Me.columnDLNumber = MyBase.Columns("DLNumber")
            Me.columnDLState = MyBase.Columns("DLState")
            Me.columnDLClass = MyBase.Columns("DLClass")
            Me.columnDLExpire = MyBase.Columns("DLExpire")
            Me.columnMCExpire = MyBase.Columns("MCExpire")
            Me.columnCOVExpire = MyBase.Columns("COVExpire")
            Me.columnPreEmp = MyBase.Columns("PreEmp")
            Me.columnHireDate = MyBase.Columns("HireDate")
            Me.columnTerminated = MyBase.Columns("Terminated")
            Me.columnTermDate = MyBase.Columns("TermDate")
            Me.columnTerminatedReason = MyBase.Columns("TerminatedReason")
            Me.columnSuspended = MyBase.Columns("Suspended")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnEnteredBy = MyBase.Columns("EnteredBy")
            Me.columnEnteredDate = MyBase.Columns("EnteredDate")
            Me.columnEditedBy = MyBase.Columns("EditedBy")
            Me.columnEditedDate = MyBase.Columns("EditedDate")
            Me.columnMVRExpire = MyBase.Columns("MVRExpire")
            Me.columnCDL = MyBase.Columns("CDL")
            Me.columnDOTNumber = MyBase.Columns("DOTNumber")
            Me.columnH = MyBase.Columns("H")
            Me.columnT = MyBase.Columns("T")
            Me.columnN = MyBase.Columns("N")
            Me.columnX = MyBase.Columns("X")
            Me.columnP = MyBase.Columns("P")
            ' The one field with an underscore prefix is filled here from the column named "S".
            Me._columnS = MyBase.Columns("S")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnDPQRequestMade = MyBase.Columns("DPQRequestMade")
            Me.columnDPQMVRCompleted = MyBase.Columns("DPQMVRCompleted")
            Me.columnDPQMVRCompletedDate = MyBase.Columns("DPQMVRCompletedDate")
            Me.columnDPQMVRCompletedBy = MyBase.Columns("DPQMVRCompletedBy")
            Me.columnDPQPSPCompleted = MyBase.Columns("DPQPSPCompleted")
            Me.columnDPQPSPCompletedDate = MyBase.Columns("DPQPSPCompletedDate")
            Me.columnDPQPSPCompletedBy = MyBase.Columns("DPQPSPCompletedBy")
            ' The longest names in the schema: the string key has to match the column name in the
            ' table, and each field keeps its own spelling.
            Me.columnDPQCriminalBackgroundCheckCompleted = MyBase.Columns("DPQCriminalBackgroundCheckCompleted")
            Me.columnDPQCriminalBackgroundCheckCompletedDate = MyBase.Columns("DPQCriminalBackgroundCheckCompletedDate")
            Me.columnDPQCriminalBackgroundCheckCompletedBy = MyBase.Columns("DPQCriminalBackgroundCheckCompletedBy")
            Me.columnDPQDrugTestResultsReceived = MyBase.Columns("DPQDrugTestResultsReceived")
            Me.columnDPQDrugTestResultsReceivedDate = MyBase.Columns("DPQDrugTestResultsReceivedDate")
            Me.columnDPQDrugTestResultsReceivedBy = MyBase.Columns("DPQDrugTestResultsReceivedBy")
            Me.columnDPQInitialReviewSent = MyBase.Columns("DPQInitialReviewSent")
            Me.columnDPQInitialReviewSentDate = MyBase.Columns("DPQInitialReviewSentDate")
            Me.columnDPQInitialReviewSentBy = MyBase.Columns("DPQInitialReviewSentBy")
            Me.columnDPQShareFile = MyBase.Columns("DPQShareFile")
            Me.columnDPQShareFileDate = MyBase.Columns("DPQShareFileDate")
            Me.columnDPQShareFileBy = MyBase.Columns("DPQShareFileBy")
            Me.columnDPQSPH1 = MyBase.Columns("DPQSPH1")
            Me.columnDPQSPHDate1 = MyBase.Columns("DPQSPHDate1")
            Me.columnDPQSPHBy1 = MyBase.Columns("DPQSPHBy1")
            Me.columnDPQSPH2 = MyBase.Columns("DPQSPH2")
            Me.columnDPQSPHDate2 = MyBase.Columns("DPQSPHDate2")
            Me.columnDPQSPHBy2 = MyBase.Columns("DPQSPHBy2")
            Me.columnDPQSPH3 = MyBase.Columns("DPQSPH3")
            Me.columnDPQSPHDate3 = MyBase.Columns("DPQSPHDate3")
            Me.columnDPQSPHBy3 = MyBase.Columns("DPQSPHBy3")
            Me.columnDPQComplete = MyBase.Columns("DPQComplete")
            Me.columnDPQCompleteDate = MyBase.Columns("DPQCompleteDate")
            Me.columnDPQCompleteBy = MyBase.Columns("DPQCompleteBy")
            Me.columnSSN = MyBase.Columns("SSN")
            ' Final lookup. After this line every field either refers to a column of this table or
            ' is Nothing because no column has that name.
            Me.columnDPQDACHStatus = MyBase.Columns("DPQDACHStatus")
        End Sub
    End Class
    Partial Public Class DataTable1Row
        ''' <summary>
        ''' Clears DCity by assigning DBNull through the DataRow indexer, so normal change tracking
        ''' applies. An unchanged row that belongs to a table becomes Modified, and the earlier
        ''' value stays readable as the Original version until AcceptChanges. If the column
        ''' disallows DBNull, the DataRow rejects the write with a NoNullAllowedException.
        ''' </summary>
        Public Sub SetDCityNull()
            Me(Me.tableDataTable1.DCityColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Asks DataRow.IsNull about the default version of the DState value. It returns True only
        ''' when that value is DBNull; an empty string counts as a value, so it returns False.
        ''' </summary>
        Public Function IsDStateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DStateColumn)
        End Function
        ''' <summary>
        ''' After this call IsDStateNull returns True until something writes a non-null value to
        ''' DState again.
        ''' </summary>
        Public Sub SetDStateNull()
            Me(Me.tableDataTable1.DStateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Each Is...Null method is paired with a Set...Null method on the same column, and both
        ''' fetch the column through the table property on every call, never through a stored
        ''' column.
        ''' </summary>
        Public Function IsDZipNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DZipColumn)
        End Function
        ''' <summary>
        ''' Writes DBNull to DZip. Writing to a row in the Deleted state raises a
        ''' DeletedRowInaccessibleException from the DataRow.
        ''' </summary>
        Public Sub SetDZipNull()
            Me(Me.tableDataTable1.DZipColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The phone pair works like the address pairs; each phone column is checked and cleared on
        ''' its own.
        ''' </summary>
        Public Function IsDPhone1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPhone1Column)
        End Function
        Public Sub SetDPhone1Null()
            Me(Me.tableDataTable1.DPhone1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPhone2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPhone2Column)
        End Function
        Public Sub SetDPhone2Null()
            Me(Me.tableDataTable1.DPhone2Column) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Worked case: a row loaded with DBNull in DEmail returns True here. After any non-null
        ''' email is assigned it returns False, and after SetDEmailNull it returns True again.
        ''' </summary>
        Public Function IsDEmailNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DEmailColumn)
        End Function
        Public Sub SetDEmailNull()
            Me(Me.tableDataTable1.DEmailColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Checks the DOB value for DBNull. Whatever value type the column stores, only DBNull
        ''' counts as null here.
        ''' </summary>
        Public Function IsDOBNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DOBColumn)
        End Function
        Public Sub SetDOBNull()
            Me(Me.tableDataTable1.DOBColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The passport pair checks and clears only PassportNo; PassportExpiration has its own pair
        ''' just below.
        ''' </summary>
        Public Function IsPassportNoNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.PassportNoColumn)
        End Function
        Public Sub SetPassportNoNull()
            Me(Me.tableDataTable1.PassportNoColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPassportExpirationNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.PassportExpirationColumn)
        End Function
        Public Sub SetPassportExpirationNull()
            Me(Me.tableDataTable1.PassportExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The DL pairs act on four separate columns: DLNumber, DLState, DLClass and DLExpire.
        ''' Clearing one leaves the other three untouched.
        ''' </summary>
        Public Function IsDLNumberNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DLNumberColumn)
        End Function
        Public Sub SetDLNumberNull()
            Me(Me.tableDataTable1.DLNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDLStateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DLStateColumn)
        End Function
        Public Sub SetDLStateNull()
            Me(Me.tableDataTable1.DLStateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDLClassNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DLClassColumn)
        End Function
        Public Sub SetDLClassNull()
            Me(Me.tableDataTable1.DLClassColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDLExpireNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DLExpireColumn)
        End Function
        Public Sub SetDLExpireNull()
            Me(Me.tableDataTable1.DLExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The expiry pairs for MC, COV and MVR follow the same shape; each touches only its named
        ''' column.
        ''' </summary>
        Public Function IsMCExpireNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.MCExpireColumn)
        End Function
        Public Sub SetMCExpireNull()
            Me(Me.tableDataTable1.MCExpireColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCOVExpireNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.COVExpireColumn)
        End Function
        Public Sub SetCOVExpireNull()
            Me(Me.tableDataTable1.COVExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Clears or checks PreEmp in the same way; only DBNull reads as null.
        ''' </summary>
        Public Function IsPreEmpNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.PreEmpColumn)
        End Function
        Public Sub SetPreEmpNull()
            Me(Me.tableDataTable1.PreEmpColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsHireDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.HireDateColumn)
        End Function
        Public Sub SetHireDateNull()
            Me(Me.tableDataTable1.HireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Terminated, TermDate and TerminatedReason are independent columns. Clearing Terminated
        ''' does not clear the date or reason, so a caller resetting all three must call each
        ''' setter.
        ''' </summary>
        Public Function IsTerminatedNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.TerminatedColumn)
        End Function
        Public Sub SetTerminatedNull()
            Me(Me.tableDataTable1.TerminatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTermDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.TermDateColumn)
        End Function
        Public Sub SetTermDateNull()
            Me(Me.tableDataTable1.TermDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTerminatedReasonNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.TerminatedReasonColumn)
        End Function
        Public Sub SetTerminatedReasonNull()
            Me(Me.tableDataTable1.TerminatedReasonColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Suspended is handled like Terminated: one column, checked and cleared on its own.
        ''' </summary>
        Public Function IsSuspendedNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.SuspendedColumn)
        End Function
        Public Sub SetSuspendedNull()
            Me(Me.tableDataTable1.SuspendedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.NotesColumn)
        End Function
        Public Sub SetNotesNull()
            Me(Me.tableDataTable1.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The EnteredBy, EnteredDate, EditedBy and EditedDate pairs below only test or clear
        ''' values. Nothing here fills them in when a row is added or changed.
        ''' </summary>
        Public Function IsEnteredByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.EnteredByColumn)
        End Function
        Public Sub SetEnteredByNull()
            Me(Me.tableDataTable1.EnteredByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEnteredDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.EnteredDateColumn)
        End Function
        Public Sub SetEnteredDateNull()
            Me(Me.tableDataTable1.EnteredDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEditedByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.EditedByColumn)
        End Function
        Public Sub SetEditedByNull()
            Me(Me.tableDataTable1.EditedByColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEditedDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.EditedDateColumn)
        End Function
        Public Sub SetEditedDateNull()
            Me(Me.tableDataTable1.EditedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMVRExpireNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.MVRExpireColumn)
        End Function
        Public Sub SetMVRExpireNull()
            Me(Me.tableDataTable1.MVRExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' CDL and DOTNumber are handled exactly like the text columns above; their helpers differ
        ''' only in the column property they call.
        ''' </summary>
        Public Function IsCDLNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.CDLColumn)
        End Function
        Public Sub SetCDLNull()
            Me(Me.tableDataTable1.CDLColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDOTNumberNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DOTNumberColumn)
        End Function
        Public Sub SetDOTNumberNull()
            Me(Me.tableDataTable1.DOTNumberColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The one-letter columns get the same helper pairs. Each resolves its column through the
        ''' property of the same letter, such as HColumn here.
        ''' </summary>
        Public Function IsHNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.HColumn)
        End Function
        Public Sub SetHNull()
            Me(Me.tableDataTable1.HColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.TColumn)
        End Function
        Public Sub SetTNull()
            Me(Me.tableDataTable1.TColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsNNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.NColumn)
        End Function
        Public Sub SetNNull()
            Me(Me.tableDataTable1.NColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.XColumn)
        End Function
        Public Sub SetXNull()
            Me(Me.tableDataTable1.XColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.PColumn)
        End Function
        Public Sub SetPNull()
            Me(Me.tableDataTable1.PColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Goes through SColumn, which returns the _columnS field bound to "S" by InitVars.
        ''' </summary>
        Public Function IsSNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.SColumn)
        End Function
        Public Sub SetSNull()
            Me(Me.tableDataTable1.SColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Restrictions is handled like any other nullable column, with one check and one clear.
        ''' </summary>
        Public Function IsRestrictionsNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.RestrictionsColumn)
        End Function
        Public Sub SetRestrictionsNull()
            Me(Me.tableDataTable1.RestrictionsColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' From here each DPQ column has its own pair. Worked case for one set: calling
        ''' SetDPQMVRCompletedNull alone leaves DPQMVRCompletedDate and DPQMVRCompletedBy holding
        ''' their values, so IsDPQMVRCompletedDateNull can still return False.
        ''' </summary>
        Public Function IsDPQRequestMadeNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQRequestMadeColumn)
        End Function
        Public Sub SetDPQRequestMadeNull()
            Me(Me.tableDataTable1.DPQRequestMadeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQMVRCompletedNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQMVRCompletedColumn)
        End Function
        Public Sub SetDPQMVRCompletedNull()
            Me(Me.tableDataTable1.DPQMVRCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQMVRCompletedDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQMVRCompletedDateColumn)
        End Function
        Public Sub SetDPQMVRCompletedDateNull()
            Me(Me.tableDataTable1.DPQMVRCompletedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQMVRCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQMVRCompletedByColumn)
        End Function
        Public Sub SetDPQMVRCompletedByNull()
            Me(Me.tableDataTable1.DPQMVRCompletedByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The PSP set repeats the pattern: three pairs for three columns, with no helper that
        ''' clears the set as a whole.
        ''' </summary>
        Public Function IsDPQPSPCompletedNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQPSPCompletedColumn)
        End Function
        Public Sub SetDPQPSPCompletedNull()
            Me(Me.tableDataTable1.DPQPSPCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQPSPCompletedDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQPSPCompletedDateColumn)
        End Function
        Public Sub SetDPQPSPCompletedDateNull()
            Me(Me.tableDataTable1.DPQPSPCompletedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQPSPCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQPSPCompletedByColumn)
        End Function
        Public Sub SetDPQPSPCompletedByNull()
            Me(Me.tableDataTable1.DPQPSPCompletedByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' These helpers carry the longest column names. They call
        ''' DPQCriminalBackgroundCheckCompletedColumn and its Date and By siblings, each bound in
        ''' InitVars by the same string.
        ''' </summary>
        Public Function IsDPQCriminalBackgroundCheckCompletedNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQCriminalBackgroundCheckCompletedColumn)
        End Function
        Public Sub SetDPQCriminalBackgroundCheckCompletedNull()
            Me(Me.tableDataTable1.DPQCriminalBackgroundCheckCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCriminalBackgroundCheckCompletedDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQCriminalBackgroundCheckCompletedDateColumn)
        End Function
        Public Sub SetDPQCriminalBackgroundCheckCompletedDateNull()
            Me(Me.tableDataTable1.DPQCriminalBackgroundCheckCompletedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCriminalBackgroundCheckCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQCriminalBackgroundCheckCompletedByColumn)
        End Function
        Public Sub SetDPQCriminalBackgroundCheckCompletedByNull()
            Me(Me.tableDataTable1.DPQCriminalBackgroundCheckCompletedByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The drug-test set has three columns, each with its own check and clear.
        ''' </summary>
        Public Function IsDPQDrugTestResultsReceivedNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQDrugTestResultsReceivedColumn)
        End Function
        Public Sub SetDPQDrugTestResultsReceivedNull()
            Me(Me.tableDataTable1.DPQDrugTestResultsReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQDrugTestResultsReceivedDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQDrugTestResultsReceivedDateColumn)
        End Function
        Public Sub SetDPQDrugTestResultsReceivedDateNull()
            Me(Me.tableDataTable1.DPQDrugTestResultsReceivedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQDrugTestResultsReceivedByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQDrugTestResultsReceivedByColumn)
        End Function
        Public Sub SetDPQDrugTestResultsReceivedByNull()
            Me(Me.tableDataTable1.DPQDrugTestResultsReceivedByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The initial-review set follows the same flag, date and "By" shape.
        ''' </summary>
        Public Function IsDPQInitialReviewSentNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQInitialReviewSentColumn)
        End Function
        Public Sub SetDPQInitialReviewSentNull()
            Me(Me.tableDataTable1.DPQInitialReviewSentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQInitialReviewSentDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQInitialReviewSentDateColumn)
        End Function
        Public Sub SetDPQInitialReviewSentDateNull()
            Me(Me.tableDataTable1.DPQInitialReviewSentDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQInitialReviewSentByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQInitialReviewSentByColumn)
        End Function
        Public Sub SetDPQInitialReviewSentByNull()
            Me(Me.tableDataTable1.DPQInitialReviewSentByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The share-file set has three pairs; each one reads or writes only its own column.
        ''' </summary>
        Public Function IsDPQShareFileNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQShareFileColumn)
        End Function
        Public Sub SetDPQShareFileNull()
            Me(Me.tableDataTable1.DPQShareFileColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQShareFileDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQShareFileDateColumn)
        End Function
        Public Sub SetDPQShareFileDateNull()
            Me(Me.tableDataTable1.DPQShareFileDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQShareFileByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQShareFileByColumn)
        End Function
        Public Sub SetDPQShareFileByNull()
            Me(Me.tableDataTable1.DPQShareFileByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The first numbered SPH set. The 2 and 3 sets below repeat it column for column, so a
        ''' loop over the numbered sets has to call each named helper, because no indexed access
        ''' exists here.
        ''' </summary>
        Public Function IsDPQSPH1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPH1Column)
        End Function
        Public Sub SetDPQSPH1Null()
            Me(Me.tableDataTable1.DPQSPH1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHDate1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPHDate1Column)
        End Function
        Public Sub SetDPQSPHDate1Null()
            Me(Me.tableDataTable1.DPQSPHDate1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHBy1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPHBy1Column)
        End Function
        Public Sub SetDPQSPHBy1Null()
            Me(Me.tableDataTable1.DPQSPHBy1Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPH2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPH2Column)
        End Function
        Public Sub SetDPQSPH2Null()
            Me(Me.tableDataTable1.DPQSPH2Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHDate2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPHDate2Column)
        End Function
        Public Sub SetDPQSPHDate2Null()
            Me(Me.tableDataTable1.DPQSPHDate2Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHBy2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPHBy2Column)
        End Function
        Public Sub SetDPQSPHBy2Null()
            Me(Me.tableDataTable1.DPQSPHBy2Column) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The third numbered set ends the SPH helpers; its date and "By" columns carry the suffix
        ''' 3.
        ''' </summary>
        Public Function IsDPQSPH3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPH3Column)
        End Function
        Public Sub SetDPQSPH3Null()
            Me(Me.tableDataTable1.DPQSPH3Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHDate3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPHDate3Column)
        End Function
        Public Sub SetDPQSPHDate3Null()
            Me(Me.tableDataTable1.DPQSPHDate3Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQSPHBy3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQSPHBy3Column)
        End Function
        Public Sub SetDPQSPHBy3Null()
            Me(Me.tableDataTable1.DPQSPHBy3Column) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The DPQComplete pairs check and clear the value directly. Nothing here derives it from
        ''' the other DPQ columns.
        ''' </summary>
        Public Function IsDPQCompleteNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQCompleteColumn)
        End Function
        Public Sub SetDPQCompleteNull()
            Me(Me.tableDataTable1.DPQCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCompleteDateNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQCompleteDateColumn)
        End Function
        Public Sub SetDPQCompleteDateNull()
            Me(Me.tableDataTable1.DPQCompleteDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQCompleteByNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQCompleteByColumn)
        End Function
        Public Sub SetDPQCompleteByNull()
            Me(Me.tableDataTable1.DPQCompleteByColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Checks SSN for DBNull only. It does not look at the format or length of a stored value.
        ''' </summary>
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.SSNColumn)
        End Function
        Public Sub SetSSNNull()
            Me(Me.tableDataTable1.SSNColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The last pair covers DPQDACHStatus, the final column bound in InitVars.
        ''' </summary>
        Public Function IsDPQDACHStatusNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DPQDACHStatusColumn)
        End Function
        ''' <summary>
        ''' Writes DBNull to DPQDACHStatus through the same indexer path as every other setter, with
        ''' the same change tracking and null-constraint rules.
        ''' </summary>
        Public Sub SetDPQDACHStatusNull()
            Me(Me.tableDataTable1.DPQDACHStatusColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class DataTable1RowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Set once by the constructor and exposed read-only through Row, so a handler cannot swap
        ''' the row it was given.
        ''' </summary>
        Private eventRow As DataTable1Row
        ''' <summary>
        ''' Holds the DataRowAction, such as Add, Change or Delete, that the event reports for
        ''' eventRow.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Stores both arguments as given, without checks. A Nothing row is kept as Nothing and
        ''' returned by Row.
        ''' </summary>
        Public Sub New(ByVal row As DataTable1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        ''' <summary>
        ''' Returns the row passed to the constructor. It is the same object that sits in the table,
        ''' so changes made through it change the table's data.
        ''' </summary>
        Public ReadOnly Property Row() As DataTable1Row
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' Lets one handler tell apart the kinds of change it receives, because all four row events
        ''' share this argument type.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The handler signature for DataTable1RowChanging, DataTable1RowChanged, DataTable1RowDeleting
    ''' and DataTable1RowDeleted: the sender and the typed argument holding row and action.
    ''' </summary>
    Public Delegate Sub DataTable1RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTable1RowChangeEvent)
    ''' <summary>
    ''' Creates the DataSet with its single table ready for use. After this constructor returns, the
    ''' DataTable1 property never returns Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Brackets InitClass so the DataSet treats table creation as one initialization phase that
        ' ends at EndInit; the two calls must stay paired around it.
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' Set once, in InitClass, to the table that InitClass also adds to Tables. The typed property
    ''' and the Tables collection therefore refer to the same object.
    ''' </summary>
    Private tableDataTable1 As DataTable1DataTable
    ''' <summary>
    ''' Returns the cached table without a name lookup. Code that removes or replaces the table in
    ''' Tables would not update this field.
    ''' </summary>
    Public ReadOnly Property DataTable1() As DataTable1DataTable
        Get
            Return Me.tableDataTable1
        End Get
    End Property
    ''' <summary>
    ''' The order matters: the name and constraint setting come first, the table is created, and
    ''' only then is it added. A table must exist before Tables.Add can take it.
    ''' </summary>
    Private Sub InitClass()
        ' Sets the DataSet's name; serialized XML uses it as the root element name.
        Me.DataSetName = "dsDriverPreQualStatusReport"
        ' With constraints enforced, loading or editing data that breaks a unique or foreign-key
        ' constraint raises a ConstraintException at once rather than leaving the DataSet in a
        ' violating state.
        Me.EnforceConstraints = True
        ' The parameterless constructor names the table "DataTable1", so Tables("DataTable1")
        ' finds the same object as the DataTable1 property.
        Me.tableDataTable1 = New DataTable1DataTable()
        ' Adding the table sets its DataSet property to this DataSet. A table can belong to only
        ' one DataSet, so this instance cannot be added to another without first being removed.
        MyBase.Tables.Add(Me.tableDataTable1)
    End Sub
End Class
