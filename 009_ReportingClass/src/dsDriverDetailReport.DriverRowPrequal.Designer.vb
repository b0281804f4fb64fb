Option Strict Off
Option Explicit On

Partial Public Class dsDriverDetailReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DriverDetailReportDataTableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocAnnualMVR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocAnnualMVRColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocAnnualMVR' in table 'DriverDetailReportDataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocAnnualMVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DOCRoadTest() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DOCRoadTestColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOCRoadTest' in table 'DriverDetailReportDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DOCRoadTestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HOSRequired() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.HOSRequiredColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOSRequired' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.HOSRequiredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LogRequired() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.LogRequiredColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogRequired' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.LogRequiredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IntraInter() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.IntraInterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IntraInter' in table 'DriverDetailReportDataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.IntraInterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MCMVRExpire() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.MCMVRExpireColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCMVRExpire' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.MCMVRExpireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocNRCME() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocNRCMEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocNRCME' in table 'DriverDetailReportDataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocNRCMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ApplicantOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.ApplicantOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApplicantOnly' in table 'DriverDetailReportDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.ApplicantOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDLSuspended() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.CDLSuspendedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDLSuspended' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.CDLSuspendedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OtherDateEnabled() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.OtherDateEnabledColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherDateEnabled' in table 'DriverDetailReportDataTable' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.OtherDateEnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OtherDateDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.OtherDateDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherDateDesc' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.OtherDateDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OtherDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.OtherDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherDate' in table 'DriverDetailReportDataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.OtherDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDLExperience() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.CDLExperienceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDLExperience' in table 'DriverDetailReportDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.CDLExperienceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Unregulated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.UnregulatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Unregulated' in table 'DriverDetailReportDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.UnregulatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocMVRReleaseForm() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocMVRReleaseFormColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocMVRReleaseForm' in table 'DriverDetailReportDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocMVRReleaseFormColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Within100AirMiles() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.Within100AirMilesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Within100AirMiles' in table 'DriverDetailReportDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.Within100AirMilesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocCellPhonePolicy() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocCellPhonePolicyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocCellPhonePolicy' in table 'DriverDetailReportDataTable' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocCellPhonePolicyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocHOSPolicy() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DocHOSPolicyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocHOSPolicy' in table 'DriverDetailReportDataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DocHOSPolicyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DAOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DAOnly' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DAOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreQual() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.PreQualColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreQual' in table 'DriverDetailReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.PreQualColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQRequestMade() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQRequestMadeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQRequestMade' in table 'DriverDetailReportDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQRequestMadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQMVRCompleted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQMVRCompleted' in table 'DriverDetailReportDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQMVRCompletedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQMVRCompletedDate' in table 'DriverDetailReportDataTable'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQMVRCompletedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQMVRCompletedBy' in table 'DriverDetailReportDataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQMVRCompletedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQPSPCompleted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQPSPCompleted' in table 'DriverDetailReportDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQPSPCompletedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQPSPCompletedDate' in table 'DriverDetailReportDataTable' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQPSPCompletedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQPSPCompletedBy' in table 'DriverDetailReportDataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQPSPCompletedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQCriminalBackgroundCheckCompleted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQCriminalBackgroundCheckCompleted' in table 'DriverDetailR"& _ 
                            "eportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQCriminalBackgroundCheckCompletedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQCriminalBackgroundCheckCompletedDate' in table 'DriverDeta"& _ 
                            "ilReportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQCriminalBackgroundCheckCompletedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQCriminalBackgroundCheckCompletedBy' in table 'DriverDetailR"& _ 
                            "eportDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQCriminalBackgroundCheckCompletedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQDrugTestResultsReceived() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQDrugTestResultsReceived' in table 'DriverDetailReportData"& _ 
                            "Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQDrugTestResultsReceivedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQDrugTestResultsReceivedDate' in table 'DriverDetailReportD"& _ 
                            "ataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQDrugTestResultsReceivedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQDrugTestResultsReceivedBy' in table 'DriverDetailReportDat"& _ 
                            "aTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQDrugTestResultsReceivedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DPQInitialReviewSent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPQInitialReviewSent' in table 'DriverDetailReportDataTable' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDriverDetailReportDataTable.DPQInitialReviewSentColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
