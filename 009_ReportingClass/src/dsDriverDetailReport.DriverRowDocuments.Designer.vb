Option Strict Off
Option Explicit On

Partial Public Class dsDriverDetailReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DriverDetailReportDataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableDriverDetailReportDataTable As DriverDetailReportDataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Terminated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.TerminatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Terminated' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.TerminatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TermDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.TermDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermDate' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.TermDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TerminatedReason() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.TerminatedReasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TerminatedReason' in table 'DriverDetailReportDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.TerminatedReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Suspended() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.SuspendedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suspended' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.SuspendedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ImageBlob() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.ImageBlobColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImageBlob' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.ImageBlobColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EnteredBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.EnteredByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnteredBy' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.EnteredByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EnteredDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.EnteredDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnteredDate' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.EnteredDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EditedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.EditedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EditedBy' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.EditedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EditedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.EditedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EditedDate' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.EditedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.CDLColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDL' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.CDLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Location() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PassportExpire() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.PassportExpireColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PassportExpire' in table 'DriverDetailReportDataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.PassportExpireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TWIC() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.TWICColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TWIC' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.TWICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TWICExpiration() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.TWICExpirationColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TWICExpiration' in table 'DriverDetailReportDataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.TWICExpirationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property H() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.HColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'H' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property T() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.TColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'T' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.TColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property N() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.NColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'N' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.NColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property X() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.XColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property P() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.PColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'P' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property S() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.SColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Restrictions() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.RestrictionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Restrictions' in table 'DriverDetailReportDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.RestrictionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HazmatTrainingExpiration() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.HazmatTrainingExpirationColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HazmatTrainingExpiration' in table 'DriverDetailReportDataTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.HazmatTrainingExpirationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocApplication() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocApplicationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocApplication' in table 'DriverDetailReportDataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocApplicationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocEntryLevelTraining() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocEntryLevelTrainingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocEntryLevelTraining' in table 'DriverDetailReportDataTable' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocEntryLevelTrainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocPrevEmployerRequest() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocPrevEmployerRequestColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocPrevEmployerRequest' in table 'DriverDetailReportDataTable'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocPrevEmployerRequestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocPreEmployDrugTestResults() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocPreEmployDrugTestResultsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocPreEmployDrugTestResults' in table 'DriverDetailReportDataT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocPreEmployDrugTestResultsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocCCF() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocCCFColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocCCF' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocCCFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocComplianceWCDLRequirements() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocComplianceWCDLRequirementsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocComplianceWCDLRequirements' in table 'DriverDetailReportData"& _ 
                            "Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocComplianceWCDLRequirementsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocDAPolicyReceipt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocDAPolicyReceiptColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocDAPolicyReceipt' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocDAPolicyReceiptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocDAPrevDisclosure() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocDAPrevDisclosureColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocDAPrevDisclosure' in table 'DriverDetailReportDataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocDAPrevDisclosureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocStatementOnDutyHours() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocStatementOnDutyHoursColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocStatementOnDutyHours' in table 'DriverDetailReportDataTable"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocStatementOnDutyHoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocCOV() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocCOVColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocCOV' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocCOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocMVR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocMVRColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocMVR' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocMVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocCopyOfDL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocCopyOfDLColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocCopyOfDL' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocCopyOfDLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocMedCard() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocMedCardColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocMedCard' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocMedCardColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
