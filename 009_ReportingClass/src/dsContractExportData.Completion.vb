' Completes the typed DataSet dsContractExportData whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsContractExportData
    Partial Public Class DriverDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of DriverDataTableRow)
        ''' <summary>
        ''' Each column field holds the DataColumn that the typed properties and null checks use to
        ''' index into the row. InitClass fills the fields for a new table and InitVars refills them
        ''' by name, so a field, its column name in InitClass and its name in InitVars must all
        ''' agree.
        ''' </summary>
        Private columnAnnualReviewExpire As Global.System.Data.DataColumn
        Private columnHireDate As Global.System.Data.DataColumn
        Private columnPreEmp As Global.System.Data.DataColumn
        Private columnCDL As Global.System.Data.DataColumn
        Private columnLocation As Global.System.Data.DataColumn
        Private columnLiveMVR As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnTerminated As Global.System.Data.DataColumn
        Private columnTermDate As Global.System.Data.DataColumn
        Private columnTerminatedReason As Global.System.Data.DataColumn
        Private columnDrugPoolID As Global.System.Data.DataColumn
        Private columnAnnualDashExpire As Global.System.Data.DataColumn
        ''' <summary>
        ''' DriverID is one of the three Long columns in this table, with DrugPoolID and ContractID.
        ''' The other columns are Date, Boolean, String or Object, as InitClass declares them.
        ''' </summary>
        Private columnDriverID As Global.System.Data.DataColumn
        Private columnEmployeeNo As Global.System.Data.DataColumn
        Private columnDepartmentGroup As Global.System.Data.DataColumn
        Private columnJobTitle As Global.System.Data.DataColumn
        Private columnCDLMedicalCertification As Global.System.Data.DataColumn
        Private columnPreQual As Global.System.Data.DataColumn
        Private columnDPQHired As Global.System.Data.DataColumn
        Private columnApplicantOnly As Global.System.Data.DataColumn
        Private columnDAOnly As Global.System.Data.DataColumn
        Private columnSSNCrypt As Global.System.Data.DataColumn
        Private columnDLNumberCrypt As Global.System.Data.DataColumn
        Private columnFirstName As Global.System.Data.DataColumn
        Private columnMiddleName As Global.System.Data.DataColumn
        Private columnLastName As Global.System.Data.DataColumn
        Private columnSuffix As Global.System.Data.DataColumn
        Private columnDAddress1 As Global.System.Data.DataColumn
        Private columnDAddress2 As Global.System.Data.DataColumn
        Private columnDCity As Global.System.Data.DataColumn
        Private columnDState As Global.System.Data.DataColumn
        Private columnDZip As Global.System.Data.DataColumn
        Private columnDPhone1 As Global.System.Data.DataColumn
        Private columnDPhone2 As Global.System.Data.DataColumn
        Private columnDEmail As Global.System.Data.DataColumn
        Private columnDOB As Global.System.Data.DataColumn
        Private columnSSN As Global.System.Data.DataColumn
        Private columnDLNumber As Global.System.Data.DataColumn
        Private columnDLState As Global.System.Data.DataColumn
        Private columnDLExpire As Global.System.Data.DataColumn
        Private columnDLClass As Global.System.Data.DataColumn
        Private columnContractID As Global.System.Data.DataColumn
        Private columnMCExpire As Global.System.Data.DataColumn
        Private columnMVRExpire As Global.System.Data.DataColumn
        ''' <summary>
        ''' Builds the table with all 44 of its columns. BeginInit and EndInit wrap InitClass, so
        ''' the table finishes its own initialization once, after every column is in place.
        ''' </summary>
        Public Sub New()
            Me.TableName = "DriverDataTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Takes only the TableName from table; no columns, rows or other settings are copied.
        ''' InitVars then binds each field to a column of the same name in this instance, and leaves
        ''' a field Nothing where no such column exists.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' The column accessors return the bound DataColumn objects, so callers can index rows by
        ''' column object instead of repeating names as strings. Each accessor returns its field and
        ''' never searches the column collection.
        ''' </summary>
        Public ReadOnly Property AnnualReviewExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualReviewExpire
            End Get
        End Property
        Public ReadOnly Property HireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHireDate
            End Get
        End Property
        Public ReadOnly Property PreEmpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreEmp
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
        Public ReadOnly Property LiveMVRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLiveMVR
            End Get
        End Property
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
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
        Public ReadOnly Property DrugPoolIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDrugPoolID
            End Get
        End Property
        Public ReadOnly Property AnnualDashExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualDashExpire
            End Get
        End Property
        Public ReadOnly Property DriverIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDriverID
            End Get
        End Property
        Public ReadOnly Property EmployeeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeNo
            End Get
        End Property
        Public ReadOnly Property DepartmentGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartmentGroup
            End Get
        End Property
        Public ReadOnly Property JobTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobTitle
            End Get
        End Property
        Public ReadOnly Property CDLMedicalCertificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLMedicalCertification
            End Get
        End Property
        Public ReadOnly Property PreQualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreQual
            End Get
        End Property
        Public ReadOnly Property DPQHiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPQHired
            End Get
        End Property
        Public ReadOnly Property ApplicantOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicantOnly
            End Get
        End Property
        Public ReadOnly Property DAOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAOnly
            End Get
        End Property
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
        ''' FirstNameColumn and the columns after it are typed Object, except ContractIDColumn.
        ''' Whatever value the filling source supplies is stored in them as it is.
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
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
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
        Public ReadOnly Property DLExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLExpire
            End Get
        End Property
        Public ReadOnly Property DLClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDLClass
            End Get
        End Property
        ''' <summary>
        ''' ContractIDColumn is a Long column. DriverDataTableRow reads it through a Long property
        ''' that throws when the cell is null.
        ''' </summary>
        Public ReadOnly Property ContractIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContractID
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
        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until AcceptChanges removes them. With three
        ''' rows and one Delete this still returns 3, and returns 2 only after AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' An index outside 0 to Count - 1 throws from Rows before the cast runs. A deleted row is
        ''' still returned, and reading its current values then throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DriverDataTableRow
            Get
                Return CType(Me.Rows(index),DriverDataTableRow)
            End Get
        End Property
        ''' <summary>
        ''' The four typed events mirror the base row events. The overrides at the end of this class
        ''' raise each one after the matching base event, with the row already cast to
        ''' DriverDataTableRow.
        ''' </summary>
        Public Event DriverDataTableRowChanging As DriverDataTableRowChangeEventHandler
        Public Event DriverDataTableRowChanged As DriverDataTableRowChangeEventHandler
        Public Event DriverDataTableRowDeleting As DriverDataTableRowChangeEventHandler
        Public Event DriverDataTableRowDeleted As DriverDataTableRowChangeEventHandler
        ''' <summary>
        ''' Expects a detached row made by NewDriverDataTableRow on this table. Rows.Add throws for
        ''' a row that already belongs to a table. On success the row state becomes Added, and the
        ''' changing and changed events fire with action Add.
        ''' </summary>
        Public Overloads Sub AddDriverDataTableRow(ByVal row As DriverDataTableRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' MyBase.Clone creates the copy through CreateInstance and gives it this table's schema
        ''' without rows. InitVars then rebinds the copy's fields by column name, so the copy's
        ''' typed accessors read its own columns and never this table's.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DriverDataTableDataTable = CType(MyBase.Clone,DriverDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Returning the typed class keeps Clone and Copy typed. The new instance runs the public
        ''' constructor, so it starts with every column that InitClass defines.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DriverDataTableDataTable()
        End Function
        ''' <summary>
        ''' Looks up each column by its exact name. A name absent from the table leaves its field
        ''' Nothing, and any accessor, property or null check using that field then fails, so every
        ''' name here must stay in step with InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAnnualReviewExpire = MyBase.Columns("AnnualReviewExpire")
            Me.columnHireDate = MyBase.Columns("HireDate")
            Me.columnPreEmp = MyBase.Columns("PreEmp")
            Me.columnCDL = MyBase.Columns("CDL")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnLiveMVR = MyBase.Columns("LiveMVR")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnTerminated = MyBase.Columns("Terminated")
            Me.columnTermDate = MyBase.Columns("TermDate")
            Me.columnTerminatedReason = MyBase.Columns("TerminatedReason")
            Me.columnDrugPoolID = MyBase.Columns("DrugPoolID")
            Me.columnAnnualDashExpire = MyBase.Columns("AnnualDashExpire")
            Me.columnDriverID = MyBase.Columns("DriverID")
            Me.columnEmployeeNo = MyBase.Columns("EmployeeNo")
            Me.columnDepartmentGroup = MyBase.Columns("DepartmentGroup")
            Me.columnJobTitle = MyBase.Columns("JobTitle")
            Me.columnCDLMedicalCertification = MyBase.Columns("CDLMedicalCertification")
            Me.columnPreQual = MyBase.Columns("PreQual")
            Me.columnDPQHired = MyBase.Columns("DPQHired")
            Me.columnApplicantOnly = MyBase.Columns("ApplicantOnly")
            Me.columnDAOnly = MyBase.Columns("DAOnly")
            Me.columnSSNCrypt = MyBase.Columns("SSNCrypt")
            Me.columnDLNumberCrypt = MyBase.Columns("DLNumberCrypt")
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
            Me.columnSSN = MyBase.Columns("SSN")
            Me.columnDLNumber = MyBase.Columns("DLNumber")
            Me.columnDLState = MyBase.Columns("DLState")
            Me.columnDLExpire = MyBase.Columns("DLExpire")
            Me.columnDLClass = MyBase.Columns("DLClass")
            Me.columnContractID = MyBase.Columns("ContractID")
            Me.columnMCExpire = MyBase.Columns("MCExpire")
            Me.columnMVRExpire = MyBase.Columns("MVRExpire")
        End Sub
        ''' <summary>
        ''' Creates the columns in table order and adds each one at once. The Nothing argument makes
        ''' each column a plain stored column rather than an expression column, and
        ''' MappingType.Element writes it as an XML element when the table is serialized.
        ''' </summary>
        Private Sub InitClass()
            ' The columns up to DLNumberCrypt carry concrete types: Date, Boolean, String or Long.
            ' A value filled or assigned into one of them is converted to that type, and a value
            ' that cannot be converted makes the assignment throw.
            Me.columnAnnualReviewExpire = New Global.System.Data.DataColumn("AnnualReviewExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualReviewExpire)
            Me.columnHireDate = New Global.System.Data.DataColumn("HireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHireDate)
            ' No column here sets AllowDBNull to False, so Boolean columns such as PreEmp hold
            ' True, False or DBNull. A reader must test the matching IsXNull before treating the
            ' value as a Boolean.
            Me.columnPreEmp = New Global.System.Data.DataColumn("PreEmp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreEmp)
            Me.columnCDL = New Global.System.Data.DataColumn("CDL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDL)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnLiveMVR = New Global.System.Data.DataColumn("LiveMVR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLiveMVR)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnTerminated = New Global.System.Data.DataColumn("Terminated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminated)
            Me.columnTermDate = New Global.System.Data.DataColumn("TermDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermDate)
            Me.columnTerminatedReason = New Global.System.Data.DataColumn("TerminatedReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminatedReason)
            ' DrugPoolID is a 64-bit Long column. A smaller integer from the source is widened
            ' when stored; for example, an Int32 value of 1200 is kept as 1200L.
            Me.columnDrugPoolID = New Global.System.Data.DataColumn("DrugPoolID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDrugPoolID)
            Me.columnAnnualDashExpire = New Global.System.Data.DataColumn("AnnualDashExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualDashExpire)
            Me.columnDriverID = New Global.System.Data.DataColumn("DriverID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDriverID)
            Me.columnEmployeeNo = New Global.System.Data.DataColumn("EmployeeNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNo)
            Me.columnDepartmentGroup = New Global.System.Data.DataColumn("DepartmentGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentGroup)
            Me.columnJobTitle = New Global.System.Data.DataColumn("JobTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobTitle)
            Me.columnCDLMedicalCertification = New Global.System.Data.DataColumn("CDLMedicalCertification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLMedicalCertification)
            Me.columnPreQual = New Global.System.Data.DataColumn("PreQual", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreQual)
            Me.columnDPQHired = New Global.System.Data.DataColumn("DPQHired", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQHired)
            Me.columnApplicantOnly = New Global.System.Data.DataColumn("ApplicantOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicantOnly)
            Me.columnDAOnly = New Global.System.Data.DataColumn("DAOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAOnly)
            ' SSNCrypt and DLNumberCrypt are String columns, separate from the Object-typed SSN
            ' and DLNumber columns declared further down. Each of the four cells is filled, read
            ' and cleared on its own.
            Me.columnSSNCrypt = New Global.System.Data.DataColumn("SSNCrypt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSNCrypt)
            Me.columnDLNumberCrypt = New Global.System.Data.DataColumn("DLNumberCrypt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLNumberCrypt)
            ' From FirstName on, every column is typed Object except ContractID. Values keep the
            ' .NET type the source supplied, and no conversion or type check happens when they are
            ' filled or assigned. For example, an integer ZIP stays an integer and a text ZIP
            ' stays text.
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleName = New Global.System.Data.DataColumn("MiddleName", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnDAddress1 = New Global.System.Data.DataColumn("DAddress1", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAddress1)
            Me.columnDAddress2 = New Global.System.Data.DataColumn("DAddress2", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAddress2)
            Me.columnDCity = New Global.System.Data.DataColumn("DCity", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCity)
            Me.columnDState = New Global.System.Data.DataColumn("DState", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDState)
            Me.columnDZip = New Global.System.Data.DataColumn("DZip", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDZip)
            Me.columnDPhone1 = New Global.System.Data.DataColumn("DPhone1", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPhone1)
            Me.columnDPhone2 = New Global.System.Data.DataColumn("DPhone2", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPhone2)
            Me.columnDEmail = New Global.System.Data.DataColumn("DEmail", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEmail)
            Me.columnDOB = New Global.System.Data.DataColumn("DOB", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOB)
            Me.columnSSN = New Global.System.Data.DataColumn("SSN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSN)
            Me.columnDLNumber = New Global.System.Data.DataColumn("DLNumber", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLNumber)
            Me.columnDLState = New Global.System.Data.DataColumn("DLState", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLState)
            Me.columnDLExpire = New Global.System.Data.DataColumn("DLExpire", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLExpire)
            Me.columnDLClass = New Global.System.Data.DataColumn("DLClass", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLClass)
            ' ContractID interrupts the run of Object columns with a Long type, so the conversion
            ' rules of the first block apply to it and its typed property throws on DBNull.
            Me.columnContractID = New Global.System.Data.DataColumn("ContractID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractID)
            Me.columnMCExpire = New Global.System.Data.DataColumn("MCExpire", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExpire)
            Me.columnMVRExpire = New Global.System.Data.DataColumn("MVRExpire", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMVRExpire)
        End Sub
        ''' <summary>
        ''' Returns a detached row in which every cell holds DBNull, since no column sets a default.
        ''' For example, a new row's IsDriverIDNull is True. The row is not in Rows and raises no
        ''' table events until AddDriverDataTableRow adds it.
        ''' </summary>
        Public Function NewDriverDataTableRow() As DriverDataTableRow
            Return CType(Me.NewRow,DriverDataTableRow)
        End Function
        ''' <summary>
        ''' NewRow calls this for every row the table creates, including rows made during a fill.
        ''' Every row here is therefore a DriverDataTableRow, which the casts in Item and in the
        ''' event overrides rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DriverDataTableRow(builder)
        End Function
        ''' <summary>
        ''' The base class uses this type when it allocates row arrays, such as the result of
        ''' Select, so those arrays can be cast to DriverDataTableRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DriverDataTableRow)
        End Function
        ''' <summary>
        ''' The base handlers run first. The typed event then receives a new
        ''' DriverDataTableRowChangeEvent carrying the same row and action as e. The three overrides
        ''' below keep the same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DriverDataTableRowChanged(Me, New DriverDataTableRowChangeEvent(CType(e.Row,DriverDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires while a change is still pending. An exception thrown by a handler propagates to
        ''' the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DriverDataTableRowChanging(Me, New DriverDataTableRowChangeEvent(CType(e.Row,DriverDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires after Delete has run. A row that was Unchanged or Modified is now in the Deleted
        ''' state, so handlers cannot read its current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DriverDataTableRowDeleted(Me, New DriverDataTableRowChangeEvent(CType(e.Row,DriverDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires before the row is marked, while its current values can still be read. A handler
        ''' that needs the row's data belongs here rather than on Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DriverDataTableRowDeleting(Me, New DriverDataTableRowChangeEvent(CType(e.Row,DriverDataTableRow), e.Action))
        End Sub
    End Class
    Partial Public Class DriverDataTableRow
        ''' <summary>
        ''' Caches the owning table as DriverDataTableDataTable, so each accessor reaches its column
        ''' field without casting Table again. A row keeps the table that created it, so the cache
        ''' stays valid even after the row leaves Rows.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDriverDataTable = CType(Me.Table,DriverDataTableDataTable)
        End Sub
        ''' <summary>
        ''' Each IsXNull tests the cell against DBNull through the bound column. A zero, an empty
        ''' string or False is a value, not null.
        ''' </summary>
        Public Function IsAnnualReviewExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.AnnualReviewExpireColumn)
        End Function
        ''' <summary>
        ''' Each SetXNull stores DBNull through the row indexer. On a row in the table, an Unchanged
        ''' row becomes Modified and an Added row stays Added. The column and row changing and
        ''' changed events fire, and the typed events forward the row events.
        ''' </summary>
        Public Sub SetAnnualReviewExpireNull()
            Me(Me.tableDriverDataTable.AnnualReviewExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' HireDate is a Date column, so a non-null cell holds a DateTime. Test IsHireDateNull
        ''' before converting the indexer's value to Date, because converting DBNull throws
        ''' InvalidCastException.
        ''' </summary>
        Public Function IsHireDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.HireDateColumn)
        End Function
        Public Sub SetHireDateNull()
            Me(Me.tableDriverDataTable.HireDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Reading PreEmp through the indexer gives True, False or DBNull. A conversion of
        ''' DBNull.Value to Boolean throws, so branch on this check first.
        ''' </summary>
        Public Function IsPreEmpNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.PreEmpColumn)
        End Function
        Public Sub SetPreEmpNull()
            Me(Me.tableDriverDataTable.PreEmpColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' CDL, like PreEmp and LiveMVR, is a Boolean column. SetCDLNull returns it to DBNull, a
        ''' state that False does not represent.
        ''' </summary>
        Public Function IsCDLNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.CDLColumn)
        End Function
        Public Sub SetCDLNull()
            Me(Me.tableDriverDataTable.CDLColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableDriverDataTable.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLiveMVRNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.LiveMVRColumn)
        End Function
        Public Sub SetLiveMVRNull()
            Me(Me.tableDriverDataTable.LiveMVRColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.NotesColumn)
        End Function
        Public Sub SetNotesNull()
            Me(Me.tableDriverDataTable.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Terminated, TermDate and TerminatedReason are independent cells. Nothing here keeps them
        ''' in step, so clearing one with its SetXNull leaves the others as they were.
        ''' </summary>
        Public Function IsTerminatedNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.TerminatedColumn)
        End Function
        Public Sub SetTerminatedNull()
            Me(Me.tableDriverDataTable.TerminatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTermDateNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.TermDateColumn)
        End Function
        Public Sub SetTermDateNull()
            Me(Me.tableDriverDataTable.TermDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTerminatedReasonNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.TerminatedReasonColumn)
        End Function
        Public Sub SetTerminatedReasonNull()
            Me(Me.tableDriverDataTable.TerminatedReasonColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' DrugPoolID is a Long column. The indexer returns DBNull when the cell is null, so check
        ''' IsDrugPoolIDNull before converting the value to Long.
        ''' </summary>
        Public Function IsDrugPoolIDNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.DrugPoolIDColumn)
        End Function
        Public Sub SetDrugPoolIDNull()
            Me(Me.tableDriverDataTable.DrugPoolIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' AnnualDashExpire is a Date column, like AnnualReviewExpire and TermDate. A non-null
        ''' value compares as a DateTime only after this check.
        ''' </summary>
        Public Function IsAnnualDashExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.AnnualDashExpireColumn)
        End Function
        Public Sub SetAnnualDashExpireNull()
            Me(Me.tableDriverDataTable.AnnualDashExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' InitClass gives DriverID no key, unique or non-null rule. Rows may therefore hold DBNull
        ''' or repeated values in it, so check IsDriverIDNull before converting.
        ''' </summary>
        Public Function IsDriverIDNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.DriverIDColumn)
        End Function
        Public Sub SetDriverIDNull()
            Me(Me.tableDriverDataTable.DriverIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' EmployeeNo is a String column. Its null check separates DBNull from every string value,
        ''' including one of zero length.
        ''' </summary>
        Public Function IsEmployeeNoNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.EmployeeNoColumn)
        End Function
        Public Sub SetEmployeeNoNull()
            Me(Me.tableDriverDataTable.EmployeeNoColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDepartmentGroupNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.DepartmentGroupColumn)
        End Function
        Public Sub SetDepartmentGroupNull()
            Me(Me.tableDriverDataTable.DepartmentGroupColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsJobTitleNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.JobTitleColumn)
        End Function
        Public Sub SetJobTitleNull()
            Me(Me.tableDriverDataTable.JobTitleColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCDLMedicalCertificationNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.CDLMedicalCertificationColumn)
        End Function
        Public Sub SetCDLMedicalCertificationNull()
            Me(Me.tableDriverDataTable.CDLMedicalCertificationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPreQualNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.PreQualColumn)
        End Function
        Public Sub SetPreQualNull()
            Me(Me.tableDriverDataTable.PreQualColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDPQHiredNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.DPQHiredColumn)
        End Function
        Public Sub SetDPQHiredNull()
            Me(Me.tableDriverDataTable.DPQHiredColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' ApplicantOnly and DAOnly are Boolean cells set independently. Nothing here stops both
        ''' from being True at once or requires either to be set.
        ''' </summary>
        Public Function IsApplicantOnlyNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.ApplicantOnlyColumn)
        End Function
        Public Sub SetApplicantOnlyNull()
            Me(Me.tableDriverDataTable.ApplicantOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDAOnlyNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.DAOnlyColumn)
        End Function
        Public Sub SetDAOnlyNull()
            Me(Me.tableDriverDataTable.DAOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' SetSSNCryptNull clears only SSNCrypt; the Object-typed SSN cell keeps its value, and the
        ''' same holds between DLNumberCrypt and DLNumber.
        ''' </summary>
        Public Function IsSSNCryptNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.SSNCryptColumn)
        End Function
        Public Sub SetSSNCryptNull()
            Me(Me.tableDriverDataTable.SSNCryptColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDLNumberCryptNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.DLNumberCryptColumn)
        End Function
        Public Sub SetDLNumberCryptNull()
            Me(Me.tableDriverDataTable.DLNumberCryptColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The Object-typed properties return the cell as stored. A null cell reads as DBNull.Value
        ''' rather than Nothing, so the getter does not throw, and the CType to Object performs no
        ''' conversion.
        ''' </summary>
        Public Property FirstName() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.FirstNameColumn),Object)
            End Get
            Set(ByVal value As Object)
                ' The setter stores value unconverted, since the column is typed Object. Assigning
                ' DBNull.Value clears the cell, and like any indexer write it marks the row
                ' changed and fires the change events.
                Me(Me.tableDriverDataTable.FirstNameColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' A null MiddleName reads as DBNull.Value, which is not Nothing. An Is Nothing test on the
        ''' returned value is therefore False even when the cell is null.
        ''' </summary>
        Public Property MiddleName() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.MiddleNameColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.MiddleNameColumn) = value
            End Set
        End Property
        Public Property LastName() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.LastNameColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.LastNameColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Assigning an empty string to Suffix stores an empty string, which is a value. Only
        ''' DBNull.Value makes the cell null.
        ''' </summary>
        Public Property Suffix() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.SuffixColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.SuffixColumn) = value
            End Set
        End Property
        Public Property DAddress1() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DAddress1Column),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DAddress1Column) = value
            End Set
        End Property
        Public Property DAddress2() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DAddress2Column),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DAddress2Column) = value
            End Set
        End Property
        Public Property DCity() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DCityColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DCityColumn) = value
            End Set
        End Property
        Public Property DState() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DStateColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DStateColumn) = value
            End Set
        End Property
        Public Property DZip() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DZipColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DZipColumn) = value
            End Set
        End Property
        Public Property DPhone1() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DPhone1Column),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DPhone1Column) = value
            End Set
        End Property
        Public Property DPhone2() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DPhone2Column),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DPhone2Column) = value
            End Set
        End Property
        Public Property DEmail() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DEmailColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DEmailColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' DOB is typed Object, so a non-null value has whatever type the source gave it. Date
        ''' arithmetic on it needs a DBNull test and an explicit conversion first.
        ''' </summary>
        Public Property DOB() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DOBColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DOBColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' SSN is typed Object, unlike SSNCrypt, so its value is stored and returned unconverted,
        ''' in whatever type the source supplied.
        ''' </summary>
        Public Property SSN() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.SSNColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.SSNColumn) = value
            End Set
        End Property
        Public Property DLNumber() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DLNumberColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DLNumberColumn) = value
            End Set
        End Property
        Public Property DLState() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DLStateColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DLStateColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' DLExpire is typed Object, like DLState and DLClass. Comparing it with a date needs a
        ''' DBNull check and then a conversion.
        ''' </summary>
        Public Property DLExpire() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DLExpireColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DLExpireColumn) = value
            End Set
        End Property
        Public Property DLClass() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.DLClassColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.DLClassColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The getter converts with CType to Long. A cell filled with 42 returns 42L, while a
        ''' DBNull cell throws InvalidCastException, so call IsContractIDNull first. The setter
        ''' stores the Long as given.
        ''' </summary>
        Public Property ContractID() As Long
            Get
                Return CType(Me(Me.tableDriverDataTable.ContractIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableDriverDataTable.ContractIDColumn) = value
            End Set
        End Property
        Public Function IsContractIDNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.ContractIDColumn)
        End Function
        ''' <summary>
        ''' A Long cannot be Nothing, so assigning Nothing to ContractID stores 0, not null. This
        ''' sub is the way to clear the cell.
        ''' </summary>
        Public Sub SetContractIDNull()
            Me(Me.tableDriverDataTable.ContractIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' MCExpire is an Object property with its own null pair, so a caller can test
        ''' IsMCExpireNull instead of comparing the value with DBNull.Value.
        ''' </summary>
        Public Property MCExpire() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.MCExpireColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.MCExpireColumn) = value
            End Set
        End Property
        Public Function IsMCExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.MCExpireColumn)
        End Function
        Public Sub SetMCExpireNull()
            Me(Me.tableDriverDataTable.MCExpireColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' MVRExpire follows the same Object pattern as MCExpire: the getter returns DBNull for a
        ''' null cell and never throws on read.
        ''' </summary>
        Public Property MVRExpire() As Object
            Get
                Return CType(Me(Me.tableDriverDataTable.MVRExpireColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableDriverDataTable.MVRExpireColumn) = value
            End Set
        End Property
        Public Function IsMVRExpireNull() As Boolean
            Return Me.IsNull(Me.tableDriverDataTable.MVRExpireColumn)
        End Function
        Public Sub SetMVRExpireNull()
            Me(Me.tableDriverDataTable.MVRExpireColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class DriverDataTableRowChangeEvent
        ''' <summary>
        ''' Holds the row passed to the constructor. The action is kept in eventAction beside it, so
        ''' a handler can see which DataRowAction raised the event, such as Add, Change or Delete.
        ''' </summary>
        Private eventRow As DriverDataTableRow
        ''' <summary>
        ''' Each typed event override builds a fresh instance from the base arguments, with e.Row
        ''' cast to DriverDataTableRow and e.Action passed through unchanged.
        ''' </summary>
        Public Sub New(ByVal row As DriverDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        ''' <summary>
        ''' Returns the typed row directly, so handlers need no cast. For the Deleted event the row
        ''' is already in the Deleted state.
        ''' </summary>
        Public ReadOnly Property Row() As DriverDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
    End Class
    Partial Public Class VehicleDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of VehicleDataTableRow)
        ''' <summary>
        ''' The 29 column fields follow the same rules as the driver table's fields. InitClass
        ''' creates them and InitVars rebinds them by name, so each field must match its column name
        ''' in both.
        ''' </summary>
        Private columnContractID As Global.System.Data.DataColumn
        Private columnUnit As Global.System.Data.DataColumn
        Private columnUnitYear As Global.System.Data.DataColumn
        Private columnMake As Global.System.Data.DataColumn
        Private columnModel As Global.System.Data.DataColumn
        Private columnVIN As Global.System.Data.DataColumn
        Private columnGVWR As Global.System.Data.DataColumn
        Private columnPAIDue As Global.System.Data.DataColumn
        Private columnTagNumber As Global.System.Data.DataColumn
        Private columnTagState As Global.System.Data.DataColumn
        Private columnTagExpiration As Global.System.Data.DataColumn
        Private columnTireSize As Global.System.Data.DataColumn
        Private columnLocation As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnTypeID As Global.System.Data.DataColumn
        Private columnFuelTypeID As Global.System.Data.DataColumn
        Private columnOwnedLeased As Global.System.Data.DataColumn
        Private columnDedicatedDriverID As Global.System.Data.DataColumn
        Private columnNotInService As Global.System.Data.DataColumn
        Private columnNotInServiceDate As Global.System.Data.DataColumn
        Private columnPassengers As Global.System.Data.DataColumn
        Private columnTagPermanent As Global.System.Data.DataColumn
        Private columnIRP As Global.System.Data.DataColumn
        Private columnELD As Global.System.Data.DataColumn
        Private columnELDCompanyName As Global.System.Data.DataColumn
        Private columnELDDeviceName As Global.System.Data.DataColumn
        Private columnELDYear As Global.System.Data.DataColumn
        Private columnELDSN As Global.System.Data.DataColumn
        Private columnLPIFTA As Global.System.Data.DataColumn
        ''' <summary>
        ''' Builds the table with its 29 columns inside BeginInit and EndInit, so initialization
        ''' completes once, after all of them exist.
        ''' </summary>
        Public Sub New()
            Me.TableName = "VehicleDataTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only the TableName and binds the fields by name through InitVars. A column absent
        ''' from this instance leaves its field Nothing.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Like the driver accessors, these return the bound DataColumn, so rows can be indexed by
        ''' column object instead of by name.
        ''' </summary>
        Public ReadOnly Property ContractIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContractID
            End Get
        End Property
        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property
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
        Public ReadOnly Property GVWRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGVWR
            End Get
        End Property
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
        Public ReadOnly Property TagStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagState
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
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        ''' <summary>
        ''' TypeIDColumn, FuelTypeIDColumn, DedicatedDriverIDColumn and ContractIDColumn are the
        ''' four Long columns in this table. Every other vehicle column is typed Object.
        ''' </summary>
        Public ReadOnly Property TypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeID
            End Get
        End Property
        Public ReadOnly Property FuelTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelTypeID
            End Get
        End Property
        Public ReadOnly Property OwnedLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnedLeased
            End Get
        End Property
        Public ReadOnly Property DedicatedDriverIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDedicatedDriverID
            End Get
        End Property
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
        Public ReadOnly Property PassengersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassengers
            End Get
        End Property
        Public ReadOnly Property TagPermanentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagPermanent
            End Get
        End Property
        Public ReadOnly Property IRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIRP
            End Get
        End Property
        Public ReadOnly Property ELDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnELD
            End Get
        End Property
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
        Public ReadOnly Property ELDSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnELDSN
            End Get
        End Property
        Public ReadOnly Property LPIFTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLPIFTA
            End Get
        End Property
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted. For example, two rows with
        ''' one deleted still count 2 until AcceptChanges runs.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Casts the row at index; an index outside 0 to Count - 1 throws from Rows. The cast holds
        ''' because NewRowFromBuilder makes each row of this table a VehicleDataTableRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As VehicleDataTableRow
            Get
                Return CType(Me.Rows(index),VehicleDataTableRow)
            End Get
        End Property
        ''' <summary>
        ''' Raised by the overrides at the end of this class after the matching base event, each
        ''' with the row already cast to VehicleDataTableRow.
        ''' </summary>
        Public Event VehicleDataTableRowChanging As VehicleDataTableRowChangeEventHandler
        Public Event VehicleDataTableRowChanged As VehicleDataTableRowChangeEventHandler
        Public Event VehicleDataTableRowDeleting As VehicleDataTableRowChangeEventHandler
        Public Event VehicleDataTableRowDeleted As VehicleDataTableRowChangeEventHandler
        ''' <summary>
        ''' Adds a detached row made by NewVehicleDataTableRow. A row already in a table makes
        ''' Rows.Add throw, and a successful add marks the row Added and fires the change events.
        ''' </summary>
        Public Overloads Sub AddVehicleDataTableRow(ByVal row As VehicleDataTableRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Rebinds the copy's fields through InitVars after the base clone, so the copy's typed
        ''' properties read the copy's columns rather than this table's.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VehicleDataTableDataTable = CType(MyBase.Clone,VehicleDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Used by Clone and Copy. The new instance gets its columns from InitClass through the
        ''' public constructor.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VehicleDataTableDataTable()
        End Function
        ''' <summary>
        ''' Each name lookup must match InitClass exactly. A missing name leaves its field Nothing,
        ''' and the properties and null checks using that field then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnContractID = MyBase.Columns("ContractID")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnUnitYear = MyBase.Columns("UnitYear")
            Me.columnMake = MyBase.Columns("Make")
            Me.columnModel = MyBase.Columns("Model")
            Me.columnVIN = MyBase.Columns("VIN")
            Me.columnGVWR = MyBase.Columns("GVWR")
            Me.columnPAIDue = MyBase.Columns("PAIDue")
            Me.columnTagNumber = MyBase.Columns("TagNumber")
            Me.columnTagState = MyBase.Columns("TagState")
            Me.columnTagExpiration = MyBase.Columns("TagExpiration")
            Me.columnTireSize = MyBase.Columns("TireSize")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnTypeID = MyBase.Columns("TypeID")
            Me.columnFuelTypeID = MyBase.Columns("FuelTypeID")
            Me.columnOwnedLeased = MyBase.Columns("OwnedLeased")
            Me.columnDedicatedDriverID = MyBase.Columns("DedicatedDriverID")
            Me.columnNotInService = MyBase.Columns("NotInService")
            Me.columnNotInServiceDate = MyBase.Columns("NotInServiceDate")
            Me.columnPassengers = MyBase.Columns("Passengers")
            Me.columnTagPermanent = MyBase.Columns("TagPermanent")
            Me.columnIRP = MyBase.Columns("IRP")
            Me.columnELD = MyBase.Columns("ELD")
            Me.columnELDCompanyName = MyBase.Columns("ELDCompanyName")
            Me.columnELDDeviceName = MyBase.Columns("ELDDeviceName")
            Me.columnELDYear = MyBase.Columns("ELDYear")
            Me.columnELDSN = MyBase.Columns("ELDSN")
            Me.columnLPIFTA = MyBase.Columns("LPIFTA")
        End Sub
        ''' <summary>
        ''' Adds the columns in table order, with ContractID first. The four Long columns are the
        ''' only ones whose values are converted on fill or assignment; the others store each value
        ''' as supplied.
        ''' </summary>
        Private Sub InitClass()
            ' ContractID is a Long column here as in the driver table. It is read by a typed
            ' property that throws on DBNull.
            Me.columnContractID = New Global.System.Data.DataColumn("ContractID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractID)
            ' Unit and the columns that follow are typed Object. Values such as Unit, UnitYear or
            ' TagExpiration keep the .NET type the source supplied and are never checked or
            ' converted.
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnUnitYear = New Global.System.Data.DataColumn("UnitYear", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitYear)
            Me.columnMake = New Global.System.Data.DataColumn("Make", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMake)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            Me.columnVIN = New Global.System.Data.DataColumn("VIN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVIN)
            Me.columnGVWR = New Global.System.Data.DataColumn("GVWR", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGVWR)
            Me.columnPAIDue = New Global.System.Data.DataColumn("PAIDue", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDue)
            Me.columnTagNumber = New Global.System.Data.DataColumn("TagNumber", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagNumber)
            Me.columnTagState = New Global.System.Data.DataColumn("TagState", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagState)
            Me.columnTagExpiration = New Global.System.Data.DataColumn("TagExpiration", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagExpiration)
            Me.columnTireSize = New Global.System.Data.DataColumn("TireSize", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTireSize)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            ' TypeID and FuelTypeID are Long columns, so an Int32 source value of 3 is stored as
            ' 3L. Reading either through its property throws when the cell is null.
            Me.columnTypeID = New Global.System.Data.DataColumn("TypeID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeID)
            Me.columnFuelTypeID = New Global.System.Data.DataColumn("FuelTypeID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuelTypeID)
            Me.columnOwnedLeased = New Global.System.Data.DataColumn("OwnedLeased", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwnedLeased)
            ' DedicatedDriverID is a Long column. The DataSet's InitClass adds no relation, so no
            ' constraint ties its values to DriverID in the driver table.
            Me.columnDedicatedDriverID = New Global.System.Data.DataColumn("DedicatedDriverID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDedicatedDriverID)
            Me.columnNotInService = New Global.System.Data.DataColumn("NotInService", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotInService)
            Me.columnNotInServiceDate = New Global.System.Data.DataColumn("NotInServiceDate", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotInServiceDate)
            Me.columnPassengers = New Global.System.Data.DataColumn("Passengers", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassengers)
            Me.columnTagPermanent = New Global.System.Data.DataColumn("TagPermanent", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagPermanent)
            Me.columnIRP = New Global.System.Data.DataColumn("IRP", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIRP)
            Me.columnELD = New Global.System.Data.DataColumn("ELD", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELD)
            Me.columnELDCompanyName = New Global.System.Data.DataColumn("ELDCompanyName", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDCompanyName)
            Me.columnELDDeviceName = New Global.System.Data.DataColumn("ELDDeviceName", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDDeviceName)
            Me.columnELDYear = New Global.System.Data.DataColumn("ELDYear", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDYear)
            Me.columnELDSN = New Global.System.Data.DataColumn("ELDSN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnELDSN)
            Me.columnLPIFTA = New Global.System.Data.DataColumn("LPIFTA", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLPIFTA)
        End Sub
        ''' <summary>
        ''' Returns a detached row with every cell DBNull. The row joins Rows only when
        ''' AddVehicleDataTableRow or Rows.Add adds it.
        ''' </summary>
        Public Function NewVehicleDataTableRow() As VehicleDataTableRow
            Return CType(Me.NewRow,VehicleDataTableRow)
        End Function
        ''' <summary>
        ''' Called by NewRow, and so for each row a fill creates. Every row in this table is
        ''' therefore a VehicleDataTableRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VehicleDataTableRow(builder)
        End Function
        ''' <summary>
        ''' Lets the base class allocate typed row arrays, so results such as those from Select can
        ''' be cast to VehicleDataTableRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VehicleDataTableRow)
        End Function
        ''' <summary>
        ''' Runs the base handlers before the typed event, here and in the three overrides after it.
        ''' Each typed event gets a new VehicleDataTableRowChangeEvent built from e.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent VehicleDataTableRowChanged(Me, New VehicleDataTableRowChangeEvent(CType(e.Row,VehicleDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' Fires while the change is pending. An exception from a handler propagates to the code
        ''' that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent VehicleDataTableRowChanging(Me, New VehicleDataTableRowChangeEvent(CType(e.Row,VehicleDataTableRow), e.Action))
        End Sub
        ''' <summary>
        ''' The row is already marked Deleted when this fires. Only Deleting can still read its
        ''' current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent VehicleDataTableRowDeleted(Me, New VehicleDataTableRowChangeEvent(CType(e.Row,VehicleDataTableRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent VehicleDataTableRowDeleting(Me, New VehicleDataTableRowChangeEvent(CType(e.Row,VehicleDataTableRow), e.Action))
        End Sub
    End Class
    Partial Public Class VehicleDataTableRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Set once by the constructor to the table that created the row. Every property and null
        ''' check in this class goes through it to reach its column.
        ''' </summary>
        Private tableVehicleDataTable As VehicleDataTableDataTable
        ''' <summary>
        ''' The cast expects the creating table to be a VehicleDataTableDataTable, which holds for
        ''' rows built by its NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVehicleDataTable = CType(Me.Table,VehicleDataTableDataTable)
        End Sub
        ''' <summary>
        ''' Reads through CType to Long, which throws InvalidCastException on DBNull.
        ''' IsContractIDNull is the check to make first.
        ''' </summary>
        Public Property ContractID() As Long
            Get
                Return CType(Me(Me.tableVehicleDataTable.ContractIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableVehicleDataTable.ContractIDColumn) = value
            End Set
        End Property
        Public Function IsContractIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ContractIDColumn)
        End Function
        ''' <summary>
        ''' Assigning Nothing to the Long property stores 0, so this sub is the way to make the cell
        ''' null.
        ''' </summary>
        Public Sub SetContractIDNull()
            Me(Me.tableVehicleDataTable.ContractIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The Object properties here return the stored value unconverted, or DBNull when the cell
        ''' is null, and never throw on read.
        ''' </summary>
        Public Property Unit() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.UnitColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.UnitColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The Is and Set null pair for each Object property tests or stores DBNull. This is the
        ''' same as comparing the property with DBNull.Value or assigning DBNull.Value to it.
        ''' </summary>
        Public Function IsUnitNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.UnitColumn)
        End Function
        Public Sub SetUnitNull()
            Me(Me.tableVehicleDataTable.UnitColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property UnitYear() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.UnitYearColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.UnitYearColumn) = value
            End Set
        End Property
        Public Function IsUnitYearNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.UnitYearColumn)
        End Function
        Public Sub SetUnitYearNull()
            Me(Me.tableVehicleDataTable.UnitYearColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Make() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.MakeColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.MakeColumn) = value
            End Set
        End Property
        Public Function IsMakeNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.MakeColumn)
        End Function
        Public Sub SetMakeNull()
            Me(Me.tableVehicleDataTable.MakeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Model() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.ModelColumn),Object)
            End Get
            Set(ByVal value As Object)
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
        ''' VIN is typed Object, so a value read back is whatever the source or an earlier
        ''' assignment stored. No length or format is enforced.
        ''' </summary>
        Public Property VIN() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.VINColumn),Object)
            End Get
            Set(ByVal value As Object)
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
        ''' GVWR is typed Object. Summing it across rows needs each value tested for DBNull and
        ''' converted, because converting DBNull to a number throws.
        ''' </summary>
        Public Property GVWR() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.GVWRColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.GVWRColumn) = value
            End Set
        End Property
        Public Function IsGVWRNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.GVWRColumn)
        End Function
        Public Sub SetGVWRNull()
            Me(Me.tableVehicleDataTable.GVWRColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property PAIDue() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.PAIDueColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.PAIDueColumn) = value
            End Set
        End Property
        Public Function IsPAIDueNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.PAIDueColumn)
        End Function
        Public Sub SetPAIDueNull()
            Me(Me.tableVehicleDataTable.PAIDueColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property TagNumber() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagNumberColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.TagNumberColumn) = value
            End Set
        End Property
        Public Function IsTagNumberNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TagNumberColumn)
        End Function
        Public Sub SetTagNumberNull()
            Me(Me.tableVehicleDataTable.TagNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property TagState() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagStateColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.TagStateColumn) = value
            End Set
        End Property
        Public Function IsTagStateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TagStateColumn)
        End Function
        Public Sub SetTagStateNull()
            Me(Me.tableVehicleDataTable.TagStateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' TagExpiration is typed Object, so comparing it with a date needs an IsTagExpirationNull
        ''' check and an explicit conversion first.
        ''' </summary>
        Public Property TagExpiration() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagExpirationColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.TagExpirationColumn) = value
            End Set
        End Property
        Public Function IsTagExpirationNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TagExpirationColumn)
        End Function
        Public Sub SetTagExpirationNull()
            Me(Me.tableVehicleDataTable.TagExpirationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property TireSize() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.TireSizeColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.TireSizeColumn) = value
            End Set
        End Property
        Public Function IsTireSizeNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TireSizeColumn)
        End Function
        Public Sub SetTireSizeNull()
            Me(Me.tableVehicleDataTable.TireSizeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Location() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.LocationColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.LocationColumn) = value
            End Set
        End Property
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableVehicleDataTable.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Notes() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.NotesColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.NotesColumn) = value
            End Set
        End Property
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.NotesColumn)
        End Function
        Public Sub SetNotesNull()
            Me(Me.tableVehicleDataTable.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' TypeID converts with CType to Long and throws on DBNull, so test IsTypeIDNull before
        ''' reading.
        ''' </summary>
        Public Property TypeID() As Long
            Get
                Return CType(Me(Me.tableVehicleDataTable.TypeIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableVehicleDataTable.TypeIDColumn) = value
            End Set
        End Property
        Public Function IsTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TypeIDColumn)
        End Function
        Public Sub SetTypeIDNull()
            Me(Me.tableVehicleDataTable.TypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' FuelTypeID follows the same rule: assigning Nothing stores 0, so use SetFuelTypeIDNull
        ''' to clear it.
        ''' </summary>
        Public Property FuelTypeID() As Long
            Get
                Return CType(Me(Me.tableVehicleDataTable.FuelTypeIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableVehicleDataTable.FuelTypeIDColumn) = value
            End Set
        End Property
        Public Function IsFuelTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.FuelTypeIDColumn)
        End Function
        Public Sub SetFuelTypeIDNull()
            Me(Me.tableVehicleDataTable.FuelTypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' OwnedLeased is typed Object and stored unconverted. A comparison against it must use the
        ''' same .NET type the source supplied, or it will not match.
        ''' </summary>
        Public Property OwnedLeased() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.OwnedLeasedColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.OwnedLeasedColumn) = value
            End Set
        End Property
        Public Function IsOwnedLeasedNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.OwnedLeasedColumn)
        End Function
        Public Sub SetOwnedLeasedNull()
            Me(Me.tableVehicleDataTable.OwnedLeasedColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' DedicatedDriverID throws InvalidCastException on a null cell. A row filled with DBNull
        ''' there must be tested with IsDedicatedDriverIDNull before this getter runs.
        ''' </summary>
        Public Property DedicatedDriverID() As Long
            Get
                Return CType(Me(Me.tableVehicleDataTable.DedicatedDriverIDColumn),Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableVehicleDataTable.DedicatedDriverIDColumn) = value
            End Set
        End Property
        Public Function IsDedicatedDriverIDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.DedicatedDriverIDColumn)
        End Function
        Public Sub SetDedicatedDriverIDNull()
            Me(Me.tableVehicleDataTable.DedicatedDriverIDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' NotInService is typed Object, so its value keeps whatever type the source used. Callers
        ''' convert it after the null check.
        ''' </summary>
        Public Property NotInService() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.NotInServiceColumn),Object)
            End Get
            Set(ByVal value As Object)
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
        ''' NotInServiceDate and NotInService are separate cells, and nothing here keeps them
        ''' consistent.
        ''' </summary>
        Public Property NotInServiceDate() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.NotInServiceDateColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.NotInServiceDateColumn) = value
            End Set
        End Property
        Public Function IsNotInServiceDateNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.NotInServiceDateColumn)
        End Function
        Public Sub SetNotInServiceDateNull()
            Me(Me.tableVehicleDataTable.NotInServiceDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property Passengers() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.PassengersColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.PassengersColumn) = value
            End Set
        End Property
        Public Function IsPassengersNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.PassengersColumn)
        End Function
        Public Sub SetPassengersNull()
            Me(Me.tableVehicleDataTable.PassengersColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property TagPermanent() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.TagPermanentColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.TagPermanentColumn) = value
            End Set
        End Property
        Public Function IsTagPermanentNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.TagPermanentColumn)
        End Function
        Public Sub SetTagPermanentNull()
            Me(Me.tableVehicleDataTable.TagPermanentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property IRP() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.IRPColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.IRPColumn) = value
            End Set
        End Property
        Public Function IsIRPNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.IRPColumn)
        End Function
        Public Sub SetIRPNull()
            Me(Me.tableVehicleDataTable.IRPColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ELD() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.ELDColumn) = value
            End Set
        End Property
        Public Function IsELDNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ELDColumn)
        End Function
        Public Sub SetELDNull()
            Me(Me.tableVehicleDataTable.ELDColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The ELD detail cells are independent of the ELD cell. Clearing ELD with SetELDNull
        ''' leaves ELDCompanyName, ELDDeviceName, ELDYear and ELDSN as they were.
        ''' </summary>
        Public Property ELDCompanyName() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDCompanyNameColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.ELDCompanyNameColumn) = value
            End Set
        End Property
        Public Function IsELDCompanyNameNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ELDCompanyNameColumn)
        End Function
        Public Sub SetELDCompanyNameNull()
            Me(Me.tableVehicleDataTable.ELDCompanyNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ELDDeviceName() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDDeviceNameColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.ELDDeviceNameColumn) = value
            End Set
        End Property
        Public Function IsELDDeviceNameNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ELDDeviceNameColumn)
        End Function
        Public Sub SetELDDeviceNameNull()
            Me(Me.tableVehicleDataTable.ELDDeviceNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ELDYear() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDYearColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.ELDYearColumn) = value
            End Set
        End Property
        Public Function IsELDYearNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ELDYearColumn)
        End Function
        Public Sub SetELDYearNull()
            Me(Me.tableVehicleDataTable.ELDYearColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property ELDSN() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.ELDSNColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.ELDSNColumn) = value
            End Set
        End Property
        Public Function IsELDSNNull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.ELDSNColumn)
        End Function
        Public Sub SetELDSNNull()
            Me(Me.tableVehicleDataTable.ELDSNColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' LPIFTA, the last vehicle column, uses the same Object pattern: DBNull on read when null,
        ''' and an unconverted store on write.
        ''' </summary>
        Public Property LPIFTA() As Object
            Get
                Return CType(Me(Me.tableVehicleDataTable.LPIFTAColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVehicleDataTable.LPIFTAColumn) = value
            End Set
        End Property
        Public Function IsLPIFTANull() As Boolean
            Return Me.IsNull(Me.tableVehicleDataTable.LPIFTAColumn)
        End Function
        ''' <summary>
        ''' Stores DBNull, which marks an attached row changed and fires the row change events that
        ''' the typed events forward.
        ''' </summary>
        Public Sub SetLPIFTANull()
            Me(Me.tableVehicleDataTable.LPIFTAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    ''' <summary>
    ''' Builds the DataSet with both tables. BeginInit and EndInit wrap InitClass, so setup
    ''' completes once, after both tables are added.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' Set once by InitClass and never reassigned in this class, so DriverDataTable returns the
    ''' same table instance for the DataSet's life.
    ''' </summary>
    Private tableDriverDataTable As DriverDataTableDataTable
    ''' <summary>
    ''' Clearing or refilling the table's rows leaves this instance in place, so references taken
    ''' from this property stay current.
    ''' </summary>
    Public ReadOnly Property DriverDataTable() As DriverDataTableDataTable
        Get
            Return Me.tableDriverDataTable
        End Get
    End Property
    ''' <summary>
    ''' Same rule for the vehicle table: assigned once in InitClass and exposed through
    ''' VehicleDataTable.
    ''' </summary>
    Private tableVehicleDataTable As VehicleDataTableDataTable
    Public ReadOnly Property VehicleDataTable() As VehicleDataTableDataTable
        Get
            Return Me.tableVehicleDataTable
        End Get
    End Property
    ''' <summary>
    ''' Names the DataSet, then creates and adds both tables. The two table names differ, since
    ''' adding a second table with an existing name would throw DuplicateNameException.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsContractExportData"
        ' EnforceConstraints is on, but the columns built by the two table InitClass routines
        ' declare no key, unique or non-null rule. It therefore has nothing to check until such
        ' constraints are added.
        Me.EnforceConstraints = True
        Me.tableDriverDataTable = New DriverDataTableDataTable()
        MyBase.Tables.Add(Me.tableDriverDataTable)
        ' No DataRelation is added between the two tables. Rows in each are filled and read on
        ' their own, and ContractID is a plain column in both.
        Me.tableVehicleDataTable = New VehicleDataTableDataTable()
        MyBase.Tables.Add(Me.tableVehicleDataTable)
    End Sub
End Class
