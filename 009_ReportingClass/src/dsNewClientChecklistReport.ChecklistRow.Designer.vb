Option Strict Off
Option Explicit On

Partial Public Class dsNewClientChecklistReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NewClientChecklistDataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableNewClientChecklistDataTable As NewClientChecklistDataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateVehicleFoldersCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateVehicleFoldersCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateVehicleFoldersCreated' in table 'NewClientChecklistDataT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateVehicleFoldersCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byVehicleFoldersCreated() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byVehicleFoldersCreatedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byVehicleFoldersCreated' in table 'NewClientChecklistDataTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byVehicleFoldersCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isDAConsortiumSetup() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isDAConsortiumSetupColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isDAConsortiumSetup' in table 'NewClientChecklistDataTable' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isDAConsortiumSetupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateDAConsortiumSetup() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateDAConsortiumSetupColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateDAConsortiumSetup' in table 'NewClientChecklistDataTable'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateDAConsortiumSetupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byDAConsortiumSetup() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byDAConsortiumSetupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byDAConsortiumSetup' in table 'NewClientChecklistDataTable' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byDAConsortiumSetupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isDACCFFormsSent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isDACCFFormsSentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isDACCFFormsSent' in table 'NewClientChecklistDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isDACCFFormsSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateDACCFFormsSent() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateDACCFFormsSentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateDACCFFormsSent' in table 'NewClientChecklistDataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateDACCFFormsSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byDACCFFormsSent() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byDACCFFormsSentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byDACCFFormsSent' in table 'NewClientChecklistDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byDACCFFormsSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isDAClinicRelationshipsEstablished() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isDAClinicRelationshipsEstablishedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isDAClinicRelationshipsEstablished' in table 'NewClientCheckli"& _ 
                            "stDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isDAClinicRelationshipsEstablishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateDAClinicRelationshipsEstablished() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateDAClinicRelationshipsEstablishedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateDAClinicRelationshipsEstablished' in table 'NewClientCheck"& _ 
                            "listDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateDAClinicRelationshipsEstablishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byDAClinicRelationshipsEstablished() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byDAClinicRelationshipsEstablishedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byDAClinicRelationshipsEstablished' in table 'NewClientCheckli"& _ 
                            "stDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byDAClinicRelationshipsEstablishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isDAReasonableSuspicionTraining() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isDAReasonableSuspicionTrainingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isDAReasonableSuspicionTraining' in table 'NewClientChecklistD"& _ 
                            "ataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isDAReasonableSuspicionTrainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateDAReasonableSuspicionTraining() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateDAReasonableSuspicionTrainingColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateDAReasonableSuspicionTraining' in table 'NewClientCheckli"& _ 
                            "stDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateDAReasonableSuspicionTrainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byDAReasonableSuspicionTraining() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byDAReasonableSuspicionTrainingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byDAReasonableSuspicionTraining' in table 'NewClientChecklistDa"& _ 
                            "taTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byDAReasonableSuspicionTrainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isRoadsideInspectionsEntered() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isRoadsideInspectionsEnteredColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isRoadsideInspectionsEntered' in table 'NewClientChecklistData"& _ 
                            "Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isRoadsideInspectionsEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateRoadsideInspectionsEntered() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateRoadsideInspectionsEnteredColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateRoadsideInspectionsEntered' in table 'NewClientChecklistDat"& _ 
                            "aTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateRoadsideInspectionsEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byRoadsideInspectionsEntered() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byRoadsideInspectionsEnteredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byRoadsideInspectionsEntered' in table 'NewClientChecklistDataT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byRoadsideInspectionsEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isSmsScoresEntered() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isSmsScoresEnteredColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isSmsScoresEntered' in table 'NewClientChecklistDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isSmsScoresEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateSmsScoresEntered() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateSmsScoresEnteredColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateSmsScoresEntered' in table 'NewClientChecklistDataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateSmsScoresEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bySmsScoresEntered() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.bySmsScoresEnteredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bySmsScoresEntered' in table 'NewClientChecklistDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.bySmsScoresEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isHazmatRegistration() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isHazmatRegistrationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isHazmatRegistration' in table 'NewClientChecklistDataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isHazmatRegistrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateHazmatRegistration() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateHazmatRegistrationColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateHazmatRegistration' in table 'NewClientChecklistDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateHazmatRegistrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byHazmatRegistration() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byHazmatRegistrationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byHazmatRegistration' in table 'NewClientChecklistDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byHazmatRegistrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isHazmatTrainingOnFile() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isHazmatTrainingOnFileColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isHazmatTrainingOnFile' in table 'NewClientChecklistDataTable' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isHazmatTrainingOnFileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateHazmatTrainingOnFile() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateHazmatTrainingOnFileColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateHazmatTrainingOnFile' in table 'NewClientChecklistDataTable"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateHazmatTrainingOnFileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byHazmatTrainingOnFile() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byHazmatTrainingOnFileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byHazmatTrainingOnFile' in table 'NewClientChecklistDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byHazmatTrainingOnFileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isCompanyPolieisGenerated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isCompanyPolieisGeneratedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isCompanyPolieisGenerated' in table 'NewClientChecklistDataTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isCompanyPolieisGeneratedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateCompanyPolieisGenerated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateCompanyPolieisGeneratedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateCompanyPolieisGenerated' in table 'NewClientChecklistDataTab"& _ 
                            "le' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateCompanyPolieisGeneratedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byCompanyPolieisGenerated() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byCompanyPolieisGeneratedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byCompanyPolieisGenerated' in table 'NewClientChecklistDataTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byCompanyPolieisGeneratedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isClientTrainingScheduled() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isClientTrainingScheduledColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isClientTrainingScheduled' in table 'NewClientChecklistDataTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isClientTrainingScheduledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateClientTrainingScheduled() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.dateClientTrainingScheduledColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateClientTrainingScheduled' in table 'NewClientChecklistDataTab"& _ 
                            "le' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.dateClientTrainingScheduledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property byClientTrainingScheduled() As String
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.byClientTrainingScheduledColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'byClientTrainingScheduled' in table 'NewClientChecklistDataTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.byClientTrainingScheduledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isAccidentsEntered() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableNewClientChecklistDataTable.isAccidentsEnteredColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isAccidentsEntered' in table 'NewClientChecklistDataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNewClientChecklistDataTable.isAccidentsEnteredColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
