' Strongly typed row wrappers for three tables of the dsMvrReport DataSet: incident attributes,
' license comments and medical certificates. Each row class holds a reference to its own typed
' DataTable and reads or writes cells by indexing the row with that table's DataColumn objects,
' converting the stored Object to String, Long or Date with CType. Getters wrapped in Try turn the
' InvalidCastException that a DBNull cell causes into a StrongTypingException naming the column
' and table, so callers test a cell with IsNull, or with IsTypeNull and IsTextNull on incident
' attribute rows, before reading it. Parent-row properties look up a named DataRelation in the
' table's ParentRelations and hand it to DataRow.GetParentRow or SetParentRow, which link a child
' row to its incident or report through key values.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization


Partial Public Class dsMvrReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SuperVision_IncidentAttributeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed view of the table that owns this row, used only to reach column objects such as
        ''' TypeColumn and TextColumn. Every accessor dereferences it, so it must be assigned before
        ''' any property is used; otherwise the member access on Nothing fails before the cell is
        ''' ever touched.
        ''' </summary>
        Private tableSuperVision_IncidentAttribute As SuperVision_IncidentAttributeDataTable
        
        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this accessor by default, so stepping
        ''' into Type from calling code does not stop here; GeneratedCode records the tool named in
        ''' its arguments.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Type() As String
            Get
                Try 
                    ' The indexer returns the cell as Object and CType converts it to String. A
                    ' cell holding DBNull cannot be converted, so this line raises
                    ' InvalidCastException, which is the only failure the Catch below expects.
                    Return CType(Me(Me.tableSuperVision_IncidentAttribute.TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure with the column and table in the message and keeps
                    ' the original as InnerException. For example, reading Type right after
                    ' SetTypeNull always ends here.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'SuperVision_IncidentAttribute' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the DataRow indexer applies the column's own rules, such as its
                ' data type and read-only setting, and raises the table's ColumnChanging and
                ' ColumnChanged events before the value is stored.
                Me(Me.tableSuperVision_IncidentAttribute.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuperVision_IncidentAttribute.TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Same DBNull-to-exception translation as Type; the message literal is only
                    ' wrapped across two source lines and is joined into one sentence.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Text' in table 'SuperVision_IncidentAttribute' is DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                ' Storing any string makes IsTextNull return False again; SetTextNull is the way
                ' back to a DBNull cell.
                Me(Me.tableSuperVision_IncidentAttribute.TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SuperVision_IncidentRow() As SuperVision_IncidentRow
            Get
                ' Looks up the relation by name in this table's ParentRelations and returns the
                ' parent row whose key matches this row's foreign-key values. GetParentRow yields
                ' Nothing when no such parent row exists in the DataSet, so callers must check for
                ' Nothing; CType only narrows the base DataRow to the typed incident row.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SuperVision_IncidentAttribute_SuperVision_Incident")),SuperVision_IncidentRow)
            End Get
            Set
                ' SetParentRow copies the parent's key values into this row's child columns of the
                ' named relation, so assigning a different incident moves the attribute to it;
                ' assigning Nothing sets those child columns to DBNull.
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SuperVision_IncidentAttribute_SuperVision_Incident"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTypeNull() As Boolean
            ' True when the Type cell holds DBNull. Checking this first is how callers avoid the
            ' StrongTypingException from the Type getter.
            Return Me.IsNull(Me.tableSuperVision_IncidentAttribute.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTypeNull()
            ' Convert.DBNull is the same value as DBNull.Value; after this call IsTypeNull returns
            ' True and reading Type throws.
            Me(Me.tableSuperVision_IncidentAttribute.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTextNull() As Boolean
            ' Counterpart of IsTypeNull for the Text column; the two cells are tested
            ' independently, so a row can hold a Type with no Text.
            Return Me.IsNull(Me.tableSuperVision_IncidentAttribute.TextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTextNull()
            ' Clears only the Text cell; the Type cell and the link to the parent incident stay as
            ' they were.
            Me(Me.tableSuperVision_IncidentAttribute.TextColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class SuperVision_LicenseCommentRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Assigned once in the constructor from Me.Table and then used by every accessor, which
        ''' ties the row to the table that created it.
        ''' </summary>
        Private tableSuperVision_LicenseComment As SuperVision_LicenseCommentDataTable
        
        ''' <summary>
        ''' Friend so that rows are created by their table through a DataRowBuilder rather than by
        ''' outside code; the builder carries the table and record the base constructor needs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor must run first because it is what attaches the row to its
            ' table; the cast on the next line reads Me.Table and depends on that.
            MyBase.New(rb)
            ' The cast succeeds only when the row was built by a
            ' SuperVision_LicenseCommentDataTable; any other table type fails here with
            ' InvalidCastException.
            Me.tableSuperVision_LicenseComment = CType(Me.Table,SuperVision_LicenseCommentDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property reportId() As Long
            Get
                ' This getter has no Try, so a DBNull cell surfaces as the raw
                ' InvalidCastException from CType rather than as the StrongTypingException that
                ' the guarded getters in this file raise.
                Return CType(Me(Me.tableSuperVision_LicenseComment.reportIdColumn),Long)
            End Get
            Set
                ' The Long is boxed into the cell; the column's DataType decides how the indexer
                ' stores it.
                Me(Me.tableSuperVision_LicenseComment.reportIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text() As String
            Get
                ' Same unguarded read as reportId: a DBNull Text cell throws InvalidCastException.
                ' This class declares no IsTextNull, so the inherited IsNull with TextColumn is
                ' the way to test the cell before reading.
                Return CType(Me(Me.tableSuperVision_LicenseComment.TextColumn),String)
            End Get
            Set
                Me(Me.tableSuperVision_LicenseComment.TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Long
            Get
                ' CType from Object follows Visual Basic conversion rules, so any cell value that
                ' converts to Long, such as a stored Integer, is returned widened; only DBNull or
                ' non-numeric content fails.
                Return CType(Me(Me.tableSuperVision_LicenseComment.idColumn),Long)
            End Get
            Set
                Me(Me.tableSuperVision_LicenseComment.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MvrReportRow() As MvrReportRow
            Get
                ' Resolves the report that owns this comment through its own named relation,
                ' distinct from the one incident attributes use. Nothing means no report row with
                ' matching key values is present in the DataSet.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SuperVision_LicenseComment_SuperVision_MVRReport")),MvrReportRow)
            End Get
            Set
                ' Assigning a report writes its key values into this comment's child columns of
                ' the relation, so the comment then belongs to that report.
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SuperVision_LicenseComment_SuperVision_MVRReport"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SuperVision_MedicalCertificateRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Shared by every property of this class; each one indexes the row with a column taken
        ''' from this table, so they all depend on it matching the table the row was built in.
        ''' </summary>
        Private tableSuperVision_MedicalCertificate As SuperVision_MedicalCertificateDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Same construction rule as license comment rows: the base constructor attaches the
            ' table, then this cast fixes its typed view.
            Me.tableSuperVision_MedicalCertificate = CType(Me.Table,SuperVision_MedicalCertificateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property reportId() As Long
            Get
                Try 
                    ' Here reportId is guarded, unlike on license comment rows, so a DBNull
                    ' reportId reads as StrongTypingException; the two classes report the same
                    ' kind of missing value with different exception types.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.reportIdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'reportId' in table 'SuperVision_MedicalCertificate' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.reportIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExpirationDate() As Date
            Get
                Try 
                    ' Date is a value type, so a missing expiration cannot come back as Nothing;
                    ' CType on DBNull throws, and the getter never returns a placeholder date for
                    ' an empty cell.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExpirationDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpirationDate' in table 'SuperVision_MedicalCertificate'" & _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning a Date always stores a real value; putting DBNull back requires
                ' writing it to the cell through the row indexer.
                Me(Me.tableSuperVision_MedicalCertificate.ExpirationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Status() As String
            Get
                Try 
                    ' Worked case: if Status holds DBNull, CType raises InvalidCastException, the
                    ' Catch builds a StrongTypingException whose message names 'Status' and
                    ' 'SuperVision_MedicalCertificate', and the first error stays reachable
                    ' through InnerException.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'SuperVision_MedicalCertificate' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SelfCertificate() As String
            Get
                Try 
                    ' SelfCertificate is read as text; a boxed non-string value in the cell would
                    ' be converted to its string form by CType rather than rejected.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.SelfCertificateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelfCertificate' in table 'SuperVision_MedicalCertificate"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.SelfCertificateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'SuperVision_MedicalCertificate' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IssueDate() As Date
            Get
                Try 
                    ' IssueDate follows the same throw-on-DBNull rule as ExpirationDate, so
                    ' reading both on a partly filled row needs a null test for each.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.IssueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssueDate' in table 'SuperVision_MedicalCertificate' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                ' Nothing in this class keeps IssueDate before ExpirationDate; each date setter
                ' writes only its own cell, so any ordering between dates has to be enforced by
                ' callers.
                Me(Me.tableSuperVision_MedicalCertificate.IssueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SelfCertifDate() As Date
            Get
                Try 
                    ' SelfCertifDate is stored apart from the SelfCertificate text, and neither
                    ' accessor reads or updates the other.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.SelfCertifDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelfCertifDate' in table 'SuperVision_MedicalCertificate' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.SelfCertifDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CommercialType() As String
            Get
                Try 
                    ' CommercialType comes back exactly as stored; this accessor applies no
                    ' trimming or case change.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.CommercialTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommercialType' in table 'SuperVision_MedicalCertificate'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.CommercialTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateOnRecord() As Date
            Get
                Try 
                    ' DateOnRecord is read with the same guarded Date conversion, so a row lacking
                    ' it fails on access, not when it is loaded into the table.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.DateOnRecordColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOnRecord' in table 'SuperVision_MedicalCertificate' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.DateOnRecordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Location() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'SuperVision_MedicalCertificate' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                ' Like every setter here, this writes the value straight to the cell and leaves
                ' checks to the column's rules and the table's change events.
                Me(Me.tableSuperVision_MedicalCertificate.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VarianceIssueDate() As Date
            Get
                Try 
                    ' The three variance dates are separate cells; unless a column has a default
                    ' value, a new row holds DBNull in each, and reading any one of them then
                    ' throws.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.VarianceIssueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VarianceIssueDate' in table 'SuperVision_MedicalCertificate"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.VarianceIssueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VarianceExpDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.VarianceExpDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VarianceExpDate' in table 'SuperVision_MedicalCertificate' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.VarianceExpDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VarianceRescindedDate() As Date
            Get
                Try 
                    ' Reading VarianceRescindedDate on a row with no rescission recorded raises
                    ' StrongTypingException rather than returning an empty date, so test the cell
                    ' for DBNull first.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.VarianceRescindedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VarianceRescindedDate' in table 'SuperVision_MedicalCertif"& _ 
                            "icate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.VarianceRescindedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WaiverIssueDate() As Date
            Get
                Try 
                    ' The waiver issue and expiration dates mirror the variance pair: two
                    ' independent guarded Date cells with no link between them in this class.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.WaiverIssueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WaiverIssueDate' in table 'SuperVision_MedicalCertificate' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.WaiverIssueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WaiverExpDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.WaiverExpDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WaiverExpDate' in table 'SuperVision_MedicalCertificate' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                ' Setting WaiverExpDate does not touch WaiverIssueDate; a row may end up with only
                ' one of the two filled.
                Me(Me.tableSuperVision_MedicalCertificate.WaiverExpDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SkillPerfEvalIssueDate() As Date
            Get
                Try 
                    ' SkillPerfEvalIssueDate uses the same guarded Date read, so a row without a
                    ' skill evaluation throws on this access.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalIssueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SkillPerfEvalIssueDate' in table 'SuperVision_MedicalCertif"& _ 
                            "icate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalIssueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SkillPerfEvalExpDate() As Date
            Get
                Try 
                    ' SkillPerfEvalExpDate is the last date pair in the row and behaves like the
                    ' waiver and variance expiration dates.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalExpDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SkillPerfEvalExpDate' in table 'SuperVision_MedicalCertifica"& _ 
                            "te' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalExpDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Restrictions() As String
            Get
                Try 
                    ' Restrictions is held as a single string; this accessor does not split or
                    ' interpret it, and a DBNull cell throws instead of returning an empty value.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.RestrictionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Restrictions' in table 'SuperVision_MedicalCertificate' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.RestrictionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MedicalCertificateSourceID() As String
            Get
                Try 
                    ' MedicalCertificateSourceID is typed as String, so even numeric-looking
                    ' identifiers come back as text and compare as strings.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.MedicalCertificateSourceIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MedicalCertificateSourceID' in table 'SuperVision_Medical"& _ 
                            "Certificate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.MedicalCertificateSourceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerFirstName() As String
            Get
                Try 
                    ' The examiner's name is kept in separate cells starting here; each part is
                    ' read and written on its own.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerFirstName' in table 'SuperVision_MedicalCertificate"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerFirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerMiddleName() As String
            Get
                Try 
                    ' Building a full examiner name requires a null test for each part, because
                    ' reading a missing middle name or suffix throws instead of returning an empty
                    ' string.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerMiddleNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerMiddleName' in table 'SuperVision_MedicalCertificat"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerMiddleNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerLastName' in table 'SuperVision_MedicalCertificate' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerLastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerSuffix() As String
            Get
                Try 
                    ' ExaminerSuffix behaves like the other name parts: present text comes back as
                    ' stored, DBNull raises StrongTypingException.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerSuffixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerSuffix' in table 'SuperVision_MedicalCertificate' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerSuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerMDLicenseNo() As String
            Get
                Try 
                    ' The examiner license number is kept as text and its jurisdiction in a
                    ' separate cell, so a number without a jurisdiction is possible.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicenseNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerMDLicenseNo' in table 'SuperVision_MedicalCertifica"& _ 
                            "te' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicenseNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerMDLicJurisd() As String
            Get
                Try 
                    ' ExaminerMDLicJurisd is read independently of ExaminerMDLicenseNo; this
                    ' getter does not check that the two agree.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicJurisdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerMDLicJurisd' in table 'SuperVision_MedicalCertifica"& _ 
                            "te' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicJurisdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerSpecialty() As String
            Get
                Try 
                    ' ExaminerSpecialty is returned as stored, with the same DBNull rule as the
                    ' other strings.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerSpecialtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerSpecialty' in table 'SuperVision_MedicalCertificate"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerSpecialtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExaminerMDRegistryNo() As String
            Get
                Try 
                    ' ExaminerMDRegistryNo is the last guarded string column in the row and throws
                    ' the same way when its cell is DBNull.
                    Return CType(Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDRegistryNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExaminerMDRegistryNo' in table 'SuperVision_MedicalCertifica"& _ 
                            "te' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing the registry number raises the same column change events as every other
                ' setter in this row.
                Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDRegistryNoColumn) = value
            End Set
        End Property
    End Class
    
End Class
