' Completes the typed DataSet dsMVRByState whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsMVRByState
    Partial Public Class MVRByStateDataTable
        Inherits Global.System.Data.TypedTableBase(Of MVRByStateRow)
        ''' <summary>
        ''' Each column field caches the DataColumn object behind one typed column. InitClass
        ''' creates these objects for a new table, InitVars rebinds them by name for a clone, and
        ''' the *Column properties hand them out. A field left as Nothing breaks its property, and
        ''' with it the row's Is...Null and Set...Null pair for that column.
        ''' </summary>
        Private columnLicenseStatusDesc As Global.System.Data.DataColumn
        Private columnaamvaCommercialLicenseStatus As Global.System.Data.DataColumn
        Private columnCommercialLicenseStatusCode As Global.System.Data.DataColumn
        Private columnCommercialLicenseStatusDesc As Global.System.Data.DataColumn
        Private columnIssueDate As Global.System.Data.DataColumn
        Private columnExpirationDate As Global.System.Data.DataColumn
        Private columnOriginalIssueDate As Global.System.Data.DataColumn
        Private columnLicenseClass As Global.System.Data.DataColumn
        Private columnLicenseTypeCode As Global.System.Data.DataColumn
        Private columnLicenseTypeDesc As Global.System.Data.DataColumn
        Private columnStreet As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnZip As Global.System.Data.DataColumn
        Private columnExpirationExemptionCode As Global.System.Data.DataColumn
        Private columnExpirationExemptionDesc As Global.System.Data.DataColumn
        Private columnMIlitaryCode As Global.System.Data.DataColumn
        Private columnMedicalCertificationDrivingType As Global.System.Data.DataColumn
        Private columnMedicalCerifyDate As Global.System.Data.DataColumn
        Private columnRestrictions As Global.System.Data.DataColumn
        Private columnMCDrivingType As Global.System.Data.DataColumn
        Private columnMCValid As Global.System.Data.DataColumn
        Private columnMCCertifyDate As Global.System.Data.DataColumn
        Private columnMCUnder21 As Global.System.Data.DataColumn
        Private columnMCExaminationDate As Global.System.Data.DataColumn
        Private columnMCExpirationDate As Global.System.Data.DataColumn
        Private columnMCExaminerFirstName As Global.System.Data.DataColumn
        Private columnMCExaminerMiddleName As Global.System.Data.DataColumn
        Private columnMCExaminerLastName As Global.System.Data.DataColumn
        Private columnMCExaminerSuffixName As Global.System.Data.DataColumn
        Private columnMCExaminerPhoneNumber As Global.System.Data.DataColumn
        Private columnMCExaminerCertificateNumber As Global.System.Data.DataColumn
        Private columnMCExaminerCertificateJurisdiction As Global.System.Data.DataColumn
        Private columnMCExaminerRegistrationNumber As Global.System.Data.DataColumn
        Private columnMCWaiverEffectiveDate As Global.System.Data.DataColumn
        Private columnMCWaiverExpirationDate As Global.System.Data.DataColumn
        ''' <summary>
        ''' This is the last of 37 column fields. Declaration order has no runtime effect; ordinal
        ''' positions come from the order of the Columns.Add calls in InitClass.
        ''' </summary>
        Private columnMCVarianceExpirationDuration As Global.System.Data.DataColumn
        ''' <summary>
        ''' Builds a fresh, empty table with the full schema. The name is set first, then BeginInit
        ''' and EndInit bracket InitClass so the DataTable treats all the column additions as one
        ''' initialization step.
        ''' </summary>
        Public Sub New()
            Me.TableName = "MVRByState"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Wraps another table by name only: its columns, rows and settings are not copied.
        ''' InitVars then looks each column up in this instance's own Columns collection, where a
        ''' name that is not present yields Nothing.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Returns the cached column object set by InitClass or InitVars. Passing it to the row
        ''' indexer or IsNull avoids a lookup by name on every access.
        ''' </summary>
        Public ReadOnly Property LicenseStatusDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseStatusDesc
            End Get
        End Property
        Public ReadOnly Property aamvaCommercialLicenseStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaamvaCommercialLicenseStatus
            End Get
        End Property
        Public ReadOnly Property CommercialLicenseStatusCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommercialLicenseStatusCode
            End Get
        End Property
        Public ReadOnly Property CommercialLicenseStatusDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommercialLicenseStatusDesc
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
        Public ReadOnly Property LicenseClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseClass
            End Get
        End Property
        Public ReadOnly Property LicenseTypeCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseTypeCode
            End Get
        End Property
        Public ReadOnly Property LicenseTypeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseTypeDesc
            End Get
        End Property
        Public ReadOnly Property StreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStreet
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
        Public ReadOnly Property ExpirationExemptionCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationExemptionCode
            End Get
        End Property
        Public ReadOnly Property ExpirationExemptionDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationExemptionDesc
            End Get
        End Property
        Public ReadOnly Property MIlitaryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIlitaryCode
            End Get
        End Property
        Public ReadOnly Property MedicalCertificationDrivingTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedicalCertificationDrivingType
            End Get
        End Property
        Public ReadOnly Property MedicalCerifyDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedicalCerifyDate
            End Get
        End Property
        Public ReadOnly Property RestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictions
            End Get
        End Property
        Public ReadOnly Property MCDrivingTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCDrivingType
            End Get
        End Property
        ''' <summary>
        ''' MCValid is typed Boolean, so a row holds True, False or DBNull. Read the null state
        ''' through IsMCValidNull rather than treating a missing value as False.
        ''' </summary>
        Public ReadOnly Property MCValidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCValid
            End Get
        End Property
        Public ReadOnly Property MCCertifyDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCCertifyDate
            End Get
        End Property
        ''' <summary>
        ''' MCUnder21 is the other Boolean column and has the same three states as MCValid.
        ''' </summary>
        Public ReadOnly Property MCUnder21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCUnder21
            End Get
        End Property
        Public ReadOnly Property MCExaminationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminationDate
            End Get
        End Property
        Public ReadOnly Property MCExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExpirationDate
            End Get
        End Property
        Public ReadOnly Property MCExaminerFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerFirstName
            End Get
        End Property
        Public ReadOnly Property MCExaminerMiddleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerMiddleName
            End Get
        End Property
        Public ReadOnly Property MCExaminerLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerLastName
            End Get
        End Property
        Public ReadOnly Property MCExaminerSuffixNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerSuffixName
            End Get
        End Property
        Public ReadOnly Property MCExaminerPhoneNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerPhoneNumber
            End Get
        End Property
        Public ReadOnly Property MCExaminerCertificateNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerCertificateNumber
            End Get
        End Property
        Public ReadOnly Property MCExaminerCertificateJurisdictionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerCertificateJurisdiction
            End Get
        End Property
        Public ReadOnly Property MCExaminerRegistrationNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCExaminerRegistrationNumber
            End Get
        End Property
        Public ReadOnly Property MCWaiverEffectiveDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCWaiverEffectiveDate
            End Get
        End Property
        Public ReadOnly Property MCWaiverExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCWaiverExpirationDate
            End Get
        End Property
        ''' <summary>
        ''' This column is typed String in InitClass, so whatever duration it holds is kept as text
        ''' and is not parsed or range-checked by the table.
        ''' </summary>
        Public ReadOnly Property MCVarianceExpirationDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCVarianceExpirationDuration
            End Get
        End Property
        ''' <summary>
        ''' Counts the entries in Rows, and that count includes rows marked Deleted until
        ''' AcceptChanges removes them. For example, 3 rows with one deleted gives 3 before
        ''' AcceptChanges and 2 after.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Indexes into Rows by position, from 0 to Count - 1. The cast holds because
        ''' NewRowFromBuilder makes every row of this table an MVRByStateRow. An index out of range
        ''' throws from the Rows collection rather than returning Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As MVRByStateRow
            Get
                Return CType(Me.Rows(index),MVRByStateRow)
            End Get
        End Property
        ''' <summary>
        ''' These are typed counterparts of the base RowChanging, RowChanged, RowDeleting and
        ''' RowDeleted events. Each is raised from the matching On... override below, after the base
        ''' event, with the row already cast to MVRByStateRow.
        ''' </summary>
        Public Event MVRByStateRowChanging As MVRByStateRowChangeEventHandler
        Public Event MVRByStateRowChanged As MVRByStateRowChangeEventHandler
        ''' <summary>
        ''' The Deleting and Deleted events use the same handler delegate and event args type as
        ''' Changing and Changed, so one handler method can serve all four.
        ''' </summary>
        Public Event MVRByStateRowDeleting As MVRByStateRowChangeEventHandler
        Public Event MVRByStateRowDeleted As MVRByStateRowChangeEventHandler
        ''' <summary>
        ''' Takes a row made by NewMVRByStateRow. DataRowCollection.Add throws if the row belongs to
        ''' another table or is already in this one. On success the row leaves the Detached state,
        ''' and RowChanging and RowChanged fire with Action Add.
        ''' </summary>
        Public Overloads Sub AddMVRByStateRow(ByVal row As MVRByStateRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Copies the schema without rows. MyBase.Clone builds the copy through CreateInstance, so
        ''' the result is an MVRByStateDataTable and the cast succeeds.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MVRByStateDataTable = CType(MyBase.Clone,MVRByStateDataTable)
            ' Rebinds the copy's column fields by name to the copy's own Columns collection, so
            ' the copy's *Column properties refer to its own columns and not to this table's.
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' The DataTable base calls this factory when it needs a new instance, as in Clone and
        ''' Copy. Because it uses the public constructor, the new instance starts with the 37
        ''' columns built by InitClass.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MVRByStateDataTable()
        End Function
        ''' <summary>
        ''' Sets every column field by looking up its name in Columns. The strings must stay
        ''' identical to those passed to the DataColumn constructors in InitClass, because a lookup
        ''' miss returns Nothing instead of throwing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnLicenseStatusDesc = MyBase.Columns("LicenseStatusDesc")
            Me.columnaamvaCommercialLicenseStatus = MyBase.Columns("aamvaCommercialLicenseStatus")
            Me.columnCommercialLicenseStatusCode = MyBase.Columns("CommercialLicenseStatusCode")
            Me.columnCommercialLicenseStatusDesc = MyBase.Columns("CommercialLicenseStatusDesc")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnExpirationDate = MyBase.Columns("ExpirationDate")
            Me.columnOriginalIssueDate = MyBase.Columns("OriginalIssueDate")
            Me.columnLicenseClass = MyBase.Columns("LicenseClass")
            Me.columnLicenseTypeCode = MyBase.Columns("LicenseTypeCode")
            Me.columnLicenseTypeDesc = MyBase.Columns("LicenseTypeDesc")
            Me.columnStreet = MyBase.Columns("Street")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnExpirationExemptionCode = MyBase.Columns("ExpirationExemptionCode")
            Me.columnExpirationExemptionDesc = MyBase.Columns("ExpirationExemptionDesc")
            Me.columnMIlitaryCode = MyBase.Columns("MIlitaryCode")
            Me.columnMedicalCertificationDrivingType = MyBase.Columns("MedicalCertificationDrivingType")
            Me.columnMedicalCerifyDate = MyBase.Columns("MedicalCerifyDate")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnMCDrivingType = MyBase.Columns("MCDrivingType")
            Me.columnMCValid = MyBase.Columns("MCValid")
            Me.columnMCCertifyDate = MyBase.Columns("MCCertifyDate")
            Me.columnMCUnder21 = MyBase.Columns("MCUnder21")
            Me.columnMCExaminationDate = MyBase.Columns("MCExaminationDate")
            Me.columnMCExpirationDate = MyBase.Columns("MCExpirationDate")
            Me.columnMCExaminerFirstName = MyBase.Columns("MCExaminerFirstName")
            Me.columnMCExaminerMiddleName = MyBase.Columns("MCExaminerMiddleName")
            Me.columnMCExaminerLastName = MyBase.Columns("MCExaminerLastName")
            Me.columnMCExaminerSuffixName = MyBase.Columns("MCExaminerSuffixName")
            Me.columnMCExaminerPhoneNumber = MyBase.Columns("MCExaminerPhoneNumber")
            Me.columnMCExaminerCertificateNumber = MyBase.Columns("MCExaminerCertificateNumber")
            Me.columnMCExaminerCertificateJurisdiction = MyBase.Columns("MCExaminerCertificateJurisdiction")
            Me.columnMCExaminerRegistrationNumber = MyBase.Columns("MCExaminerRegistrationNumber")
            Me.columnMCWaiverEffectiveDate = MyBase.Columns("MCWaiverEffectiveDate")
            Me.columnMCWaiverExpirationDate = MyBase.Columns("MCWaiverExpirationDate")
            ' This is the column added last in InitClass. A column added there also needs a field
            ' above, a lookup line here and a *Column property, or its field stays Nothing in a
            ' clone.
            Me.columnMCVarianceExpirationDuration = MyBase.Columns("MCVarianceExpirationDuration")
        End Sub
        ''' <summary>
        ''' Creates the 37 columns and adds them in a fixed order, which sets their ordinal
        ''' positions: LicenseStatusDesc is 0, IssueDate is 4 and MCVarianceExpirationDuration is
        ''' 36. No column gets AllowDBNull False, a default value, a key or a constraint, so any
        ''' column may hold DBNull and duplicate rows are accepted.
        ''' </summary>
        Private Sub InitClass()
            ' Each column is built with its name, its CLR type, no expression (Nothing) and
            ' MappingType.Element. XML written from the DataSet therefore shows each value as a
            ' child element of the row element, not as an attribute.
            Me.columnLicenseStatusDesc = New Global.System.Data.DataColumn("LicenseStatusDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseStatusDesc)
            Me.columnaamvaCommercialLicenseStatus = New Global.System.Data.DataColumn("aamvaCommercialLicenseStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaamvaCommercialLicenseStatus)
            Me.columnCommercialLicenseStatusCode = New Global.System.Data.DataColumn("CommercialLicenseStatusCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommercialLicenseStatusCode)
            Me.columnCommercialLicenseStatusDesc = New Global.System.Data.DataColumn("CommercialLicenseStatusDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommercialLicenseStatusDesc)
            ' Nine columns use Date (System.DateTime): IssueDate, ExpirationDate,
            ' OriginalIssueDate, MedicalCerifyDate, MCCertifyDate, MCExaminationDate,
            ' MCExpirationDate, MCWaiverEffectiveDate and MCWaiverExpirationDate. Storing a value
            ' that cannot convert to DateTime throws at the time it is stored.
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnExpirationDate = New Global.System.Data.DataColumn("ExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationDate)
            Me.columnOriginalIssueDate = New Global.System.Data.DataColumn("OriginalIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalIssueDate)
            Me.columnLicenseClass = New Global.System.Data.DataColumn("LicenseClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseClass)
            Me.columnLicenseTypeCode = New Global.System.Data.DataColumn("LicenseTypeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseTypeCode)
            Me.columnLicenseTypeDesc = New Global.System.Data.DataColumn("LicenseTypeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseTypeDesc)
            Me.columnStreet = New Global.System.Data.DataColumn("Street", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStreet)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnExpirationExemptionCode = New Global.System.Data.DataColumn("ExpirationExemptionCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationExemptionCode)
            Me.columnExpirationExemptionDesc = New Global.System.Data.DataColumn("ExpirationExemptionDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationExemptionDesc)
            Me.columnMIlitaryCode = New Global.System.Data.DataColumn("MIlitaryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIlitaryCode)
            Me.columnMedicalCertificationDrivingType = New Global.System.Data.DataColumn("MedicalCertificationDrivingType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalCertificationDrivingType)
            Me.columnMedicalCerifyDate = New Global.System.Data.DataColumn("MedicalCerifyDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalCerifyDate)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            Me.columnMCDrivingType = New Global.System.Data.DataColumn("MCDrivingType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCDrivingType)
            ' MCValid and MCUnder21 are the only Boolean columns. Apart from these and the nine
            ' Date columns, every column is String, 26 in all.
            Me.columnMCValid = New Global.System.Data.DataColumn("MCValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCValid)
            Me.columnMCCertifyDate = New Global.System.Data.DataColumn("MCCertifyDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCCertifyDate)
            Me.columnMCUnder21 = New Global.System.Data.DataColumn("MCUnder21", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCUnder21)
            Me.columnMCExaminationDate = New Global.System.Data.DataColumn("MCExaminationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminationDate)
            Me.columnMCExpirationDate = New Global.System.Data.DataColumn("MCExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExpirationDate)
            Me.columnMCExaminerFirstName = New Global.System.Data.DataColumn("MCExaminerFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerFirstName)
            Me.columnMCExaminerMiddleName = New Global.System.Data.DataColumn("MCExaminerMiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerMiddleName)
            Me.columnMCExaminerLastName = New Global.System.Data.DataColumn("MCExaminerLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerLastName)
            Me.columnMCExaminerSuffixName = New Global.System.Data.DataColumn("MCExaminerSuffixName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerSuffixName)
            Me.columnMCExaminerPhoneNumber = New Global.System.Data.DataColumn("MCExaminerPhoneNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerPhoneNumber)
            Me.columnMCExaminerCertificateNumber = New Global.System.Data.DataColumn("MCExaminerCertificateNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerCertificateNumber)
            Me.columnMCExaminerCertificateJurisdiction = New Global.System.Data.DataColumn("MCExaminerCertificateJurisdiction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerCertificateJurisdiction)
            Me.columnMCExaminerRegistrationNumber = New Global.System.Data.DataColumn("MCExaminerRegistrationNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExaminerRegistrationNumber)
            Me.columnMCWaiverEffectiveDate = New Global.System.Data.DataColumn("MCWaiverEffectiveDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCWaiverEffectiveDate)
            Me.columnMCWaiverExpirationDate = New Global.System.Data.DataColumn("MCWaiverExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCWaiverExpirationDate)
            ' The ordinal of a column added after this one would be 37, one past the current last
            ' position.
            Me.columnMCVarianceExpirationDuration = New Global.System.Data.DataColumn("MCVarianceExpirationDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCVarianceExpirationDuration)
        End Sub
        ''' <summary>
        ''' Returns a new detached row with this table's schema and every column DBNull, since
        ''' InitClass sets no defaults. The row is not part of Rows until AddMVRByStateRow is
        ''' called, so Count does not change before then.
        ''' </summary>
        Public Function NewMVRByStateRow() As MVRByStateRow
            ' NewRow creates the row through NewRowFromBuilder, so this cast cannot fail.
            Return CType(Me.NewRow,MVRByStateRow)
        End Function
        ''' <summary>
        ''' The DataTable calls this hook for every row it creates, including rows from NewRow and
        ''' from loading or merging data. That is why casts to MVRByStateRow elsewhere in the table
        ''' hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MVRByStateRow(builder)
        End Function
        ''' <summary>
        ''' Tells the base class the row type, so arrays it builds for rows, such as the result of
        ''' Select, are created as MVRByStateRow arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MVRByStateRow)
        End Function
        ''' <summary>
        ''' Calling the base first lets handlers of the untyped RowChanged event run before handlers
        ''' of MVRByStateRowChanged. e.Action passes through unchanged: for example, Add after
        ''' AddMVRByStateRow, Change after a column assignment, or Commit after AcceptChanges.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MVRByStateRowChanged(Me, New MVRByStateRowChangeEvent(CType(e.Row,MVRByStateRow), e.Action))
        End Sub
        ''' <summary>
        ''' Same order as the other overrides: the base RowChanging handlers run first, then the
        ''' typed MVRByStateRowChanging handlers, all before RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MVRByStateRowChanging(Me, New MVRByStateRowChangeEvent(CType(e.Row,MVRByStateRow), e.Action))
        End Sub
        ''' <summary>
        ''' Deleted fires after the row is marked Deleted. Handlers that read its values must ask
        ''' for DataRowVersion.Original, because the current version of a deleted row can no longer
        ''' be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MVRByStateRowDeleted(Me, New MVRByStateRowChangeEvent(CType(e.Row,MVRByStateRow), e.Action))
        End Sub
        ''' <summary>
        ''' Deleting fires before the row is marked Deleted, while its current values can still be
        ''' read. Here too the base handlers run first.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MVRByStateRowDeleting(Me, New MVRByStateRowChangeEvent(CType(e.Row,MVRByStateRow), e.Action))
        End Sub
    End Class
    Partial Public Class MVRByStateRow
        ''' <summary>
        ''' The constructor is Friend, so rows are created only by the table through
        ''' NewRowFromBuilder. The owning table is cast once and cached, so each Is...Null and
        ''' Set...Null member reaches its column through the typed table without a lookup by name.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMVRByState = CType(Me.Table,MVRByStateDataTable)
        End Sub
        ''' <summary>
        ''' IsNull returns True only for DBNull. A String column holding an empty string is not
        ''' null, so an empty LicenseStatusDesc gives False.
        ''' </summary>
        Public Function IsLicenseStatusDescNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.LicenseStatusDescColumn)
        End Function
        ''' <summary>
        ''' Writes DBNull through the row indexer. On a row already in the table, this raises
        ''' RowChanging and RowChanged with Action Change, unless an edit opened with BeginEdit is
        ''' still pending. On a detached row it only stores the value.
        ''' </summary>
        Public Sub SetLicenseStatusDescNull()
            Me(Me.tableMVRByState.LicenseStatusDescColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsaamvaCommercialLicenseStatusNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.aamvaCommercialLicenseStatusColumn)
        End Function
        Public Sub SetaamvaCommercialLicenseStatusNull()
            Me(Me.tableMVRByState.aamvaCommercialLicenseStatusColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCommercialLicenseStatusCodeNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.CommercialLicenseStatusCodeColumn)
        End Function
        Public Sub SetCommercialLicenseStatusCodeNull()
            Me(Me.tableMVRByState.CommercialLicenseStatusCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCommercialLicenseStatusDescNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.CommercialLicenseStatusDescColumn)
        End Function
        Public Sub SetCommercialLicenseStatusDescNull()
            Me(Me.tableMVRByState.CommercialLicenseStatusDescColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Date columns have no natural empty value, so this check is how a missing IssueDate is
        ''' told apart from any DateTime, including DateTime.MinValue.
        ''' </summary>
        Public Function IsIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.IssueDateColumn)
        End Function
        ''' <summary>
        ''' After SetIssueDateNull, IsIssueDateNull returns True until a DateTime is stored in the
        ''' column again.
        ''' </summary>
        Public Sub SetIssueDateNull()
            Me(Me.tableMVRByState.IssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExpirationDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.ExpirationDateColumn)
        End Function
        Public Sub SetExpirationDateNull()
            Me(Me.tableMVRByState.ExpirationDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsOriginalIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.OriginalIssueDateColumn)
        End Function
        Public Sub SetOriginalIssueDateNull()
            Me(Me.tableMVRByState.OriginalIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLicenseClassNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.LicenseClassColumn)
        End Function
        Public Sub SetLicenseClassNull()
            Me(Me.tableMVRByState.LicenseClassColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLicenseTypeCodeNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.LicenseTypeCodeColumn)
        End Function
        Public Sub SetLicenseTypeCodeNull()
            Me(Me.tableMVRByState.LicenseTypeCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLicenseTypeDescNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.LicenseTypeDescColumn)
        End Function
        Public Sub SetLicenseTypeDescNull()
            Me(Me.tableMVRByState.LicenseTypeDescColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStreetNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.StreetColumn)
        End Function
        Public Sub SetStreetNull()
            Me(Me.tableMVRByState.StreetColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.CityColumn)
        End Function
        Public Sub SetCityNull()
            Me(Me.tableMVRByState.CityColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.StateColumn)
        End Function
        Public Sub SetStateNull()
            Me(Me.tableMVRByState.StateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.ZipColumn)
        End Function
        Public Sub SetZipNull()
            Me(Me.tableMVRByState.ZipColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExpirationExemptionCodeNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.ExpirationExemptionCodeColumn)
        End Function
        Public Sub SetExpirationExemptionCodeNull()
            Me(Me.tableMVRByState.ExpirationExemptionCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExpirationExemptionDescNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.ExpirationExemptionDescColumn)
        End Function
        Public Sub SetExpirationExemptionDescNull()
            Me(Me.tableMVRByState.ExpirationExemptionDescColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMIlitaryCodeNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MIlitaryCodeColumn)
        End Function
        Public Sub SetMIlitaryCodeNull()
            Me(Me.tableMVRByState.MIlitaryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMedicalCertificationDrivingTypeNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MedicalCertificationDrivingTypeColumn)
        End Function
        Public Sub SetMedicalCertificationDrivingTypeNull()
            Me(Me.tableMVRByState.MedicalCertificationDrivingTypeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMedicalCerifyDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MedicalCerifyDateColumn)
        End Function
        Public Sub SetMedicalCerifyDateNull()
            Me(Me.tableMVRByState.MedicalCerifyDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRestrictionsNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.RestrictionsColumn)
        End Function
        Public Sub SetRestrictionsNull()
            Me(Me.tableMVRByState.RestrictionsColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCDrivingTypeNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCDrivingTypeColumn)
        End Function
        Public Sub SetMCDrivingTypeNull()
            Me(Me.tableMVRByState.MCDrivingTypeColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The Boolean MCValid column has three states: True, False and DBNull. Only DBNull makes
        ''' this return True.
        ''' </summary>
        Public Function IsMCValidNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCValidColumn)
        End Function
        Public Sub SetMCValidNull()
            Me(Me.tableMVRByState.MCValidColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCCertifyDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCCertifyDateColumn)
        End Function
        Public Sub SetMCCertifyDateNull()
            Me(Me.tableMVRByState.MCCertifyDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCUnder21Null() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCUnder21Column)
        End Function
        Public Sub SetMCUnder21Null()
            Me(Me.tableMVRByState.MCUnder21Column) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminationDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminationDateColumn)
        End Function
        Public Sub SetMCExaminationDateNull()
            Me(Me.tableMVRByState.MCExaminationDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExpirationDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExpirationDateColumn)
        End Function
        Public Sub SetMCExpirationDateNull()
            Me(Me.tableMVRByState.MCExpirationDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerFirstNameColumn)
        End Function
        Public Sub SetMCExaminerFirstNameNull()
            Me(Me.tableMVRByState.MCExaminerFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerMiddleNameNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerMiddleNameColumn)
        End Function
        Public Sub SetMCExaminerMiddleNameNull()
            Me(Me.tableMVRByState.MCExaminerMiddleNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerLastNameNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerLastNameColumn)
        End Function
        Public Sub SetMCExaminerLastNameNull()
            Me(Me.tableMVRByState.MCExaminerLastNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerSuffixNameNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerSuffixNameColumn)
        End Function
        Public Sub SetMCExaminerSuffixNameNull()
            Me(Me.tableMVRByState.MCExaminerSuffixNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerPhoneNumberNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerPhoneNumberColumn)
        End Function
        Public Sub SetMCExaminerPhoneNumberNull()
            Me(Me.tableMVRByState.MCExaminerPhoneNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerCertificateNumberNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerCertificateNumberColumn)
        End Function
        Public Sub SetMCExaminerCertificateNumberNull()
            Me(Me.tableMVRByState.MCExaminerCertificateNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerCertificateJurisdictionNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerCertificateJurisdictionColumn)
        End Function
        Public Sub SetMCExaminerCertificateJurisdictionNull()
            Me(Me.tableMVRByState.MCExaminerCertificateJurisdictionColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCExaminerRegistrationNumberNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCExaminerRegistrationNumberColumn)
        End Function
        Public Sub SetMCExaminerRegistrationNumberNull()
            Me(Me.tableMVRByState.MCExaminerRegistrationNumberColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCWaiverEffectiveDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCWaiverEffectiveDateColumn)
        End Function
        Public Sub SetMCWaiverEffectiveDateNull()
            Me(Me.tableMVRByState.MCWaiverEffectiveDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMCWaiverExpirationDateNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCWaiverExpirationDateColumn)
        End Function
        Public Sub SetMCWaiverExpirationDateNull()
            Me(Me.tableMVRByState.MCWaiverExpirationDateColumn) = Global.System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Like the pairs above, this pair relies on tableMVRByState being set in the row
        ''' constructor. Both members read the column through MCVarianceExpirationDurationColumn.
        ''' </summary>
        Public Function IsMCVarianceExpirationDurationNull() As Boolean
            Return Me.IsNull(Me.tableMVRByState.MCVarianceExpirationDurationColumn)
        End Function
        Public Sub SetMCVarianceExpirationDurationNull()
            Me(Me.tableMVRByState.MCVarianceExpirationDurationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class MVRByStateRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' These hold the row and action passed to the constructor. Neither can change afterwards,
        ''' because only read-only properties expose them.
        ''' </summary>
        Private eventRow As MVRByStateRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' The four On... overrides build this from the base event's row, cast to the typed row,
        ''' and from its action.
        ''' </summary>
        Public Sub New(ByVal row As MVRByStateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        ''' <summary>
        ''' The typed row the event concerns. In a Deleted event, its current values can no longer
        ''' be read.
        ''' </summary>
        Public ReadOnly Property Row() As MVRByStateRow
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' The DataRowAction from the base event, for example Add, Change, Delete or Commit.
        ''' Handlers can test it to react only to certain kinds of change.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The signature shared by the four typed row events. The sender is the MVRByStateDataTable
    ''' that raised the event.
    ''' </summary>
    Public Delegate Sub MVRByStateRowChangeEventHandler(ByVal sender As Object, ByVal e As MVRByStateRowChangeEvent)
    ''' <summary>
    ''' Creates the DataSet with its single table already built. BeginInit and EndInit bracket
    ''' InitClass, as in the table's own constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' The one table instance owned by this DataSet. It is set in InitClass and is also the object
    ''' held in Tables, so the property below and Tables("MVRByState") return the same table.
    ''' </summary>
    Private tableMVRByState As MVRByStateDataTable
    ''' <summary>
    ''' The property is read-only, so callers can change the table's rows but cannot swap in another
    ''' table.
    ''' </summary>
    Public ReadOnly Property MVRByState() As MVRByStateDataTable
        Get
            Return Me.tableMVRByState
        End Get
    End Property
    ''' <summary>
    ''' The field is assigned before the table is added, so MVRByState is never Nothing once
    ''' construction finishes.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsMVRByState"
        ' With EnforceConstraints True, a constraint violation throws when data is changed or
        ' loaded instead of being tolerated. Because InitClass defines no keys or unique
        ' constraints on the table, duplicate rows still load.
        Me.EnforceConstraints = True
        Me.tableMVRByState = New MVRByStateDataTable()
        ' Adding the table sets its DataSet. The DataSet's EnforceConstraints setting then applies
        ' to it, and DataSet operations such as Clear, Merge and WriteXml include it.
        MyBase.Tables.Add(Me.tableMVRByState)
    End Sub
End Class
