Option Strict Off
Option Explicit On

Partial Public Class dsNewClientChecklistReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NewClientChecklistDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of NewClientChecklistDataTableRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnContractId = MyBase.Columns("ContractId")
            Me.columnEnteredDate = MyBase.Columns("EnteredDate")
            Me.columnID = MyBase.Columns("ID")
            Me.columnContractId1 = MyBase.Columns("ContractId1")
            Me.columnisSharefileAccountCreated = MyBase.Columns("isSharefileAccountCreated")
            Me.columndateSharefileAccountCreated = MyBase.Columns("dateSharefileAccountCreated")
            Me.columnbySharefileAccountCreated = MyBase.Columns("bySharefileAccountCreated")
            Me.columnisServiceItemsChecked = MyBase.Columns("isServiceItemsChecked")
            Me.columndateServiceItemsChecked = MyBase.Columns("dateServiceItemsChecked")
            Me.columnbyServiceItemsChecked = MyBase.Columns("byServiceItemsChecked")
            Me.columnisMCS150_OnFile = MyBase.Columns("isMCS150_OnFile")
            Me.columndateMCS150_OnFile = MyBase.Columns("dateMCS150_OnFile")
            Me.columnbyMCS150_OnFile = MyBase.Columns("byMCS150_OnFile")
            Me.columnisMCS90_OnFile = MyBase.Columns("isMCS90_OnFile")
            Me.columndateMCS90_OnFile = MyBase.Columns("dateMCS90_OnFile")
            Me.columnbyMCS90_OnFile = MyBase.Columns("byMCS90_OnFile")
            Me.columnisFmcsaPortalAccess = MyBase.Columns("isFmcsaPortalAccess")
            Me.columndateFmcsaPortalAccess = MyBase.Columns("dateFmcsaPortalAccess")
            Me.columnbyFmcsaPortalAccess = MyBase.Columns("byFmcsaPortalAccess")
            Me.columnisDriversEntered = MyBase.Columns("isDriversEntered")
            Me.columndateDriversEntered = MyBase.Columns("dateDriversEntered")
            Me.columnbyDriversEntered = MyBase.Columns("byDriversEntered")
            Me.columnisDriverFoldersCreated = MyBase.Columns("isDriverFoldersCreated")
            Me.columndateDriverFoldersCreated = MyBase.Columns("dateDriverFoldersCreated")
            Me.columnbyDriverFoldersCreated = MyBase.Columns("byDriverFoldersCreated")
            Me.columnisVehiclesEntered = MyBase.Columns("isVehiclesEntered")
            Me.columndateVehiclesEntered = MyBase.Columns("dateVehiclesEntered")
            Me.columnbyVehiclesEntered = MyBase.Columns("byVehiclesEntered")
            Me.columnisVehicleFoldersCreated = MyBase.Columns("isVehicleFoldersCreated")
            Me.columndateVehicleFoldersCreated = MyBase.Columns("dateVehicleFoldersCreated")
            Me.columnbyVehicleFoldersCreated = MyBase.Columns("byVehicleFoldersCreated")
            Me.columnisDAConsortiumSetup = MyBase.Columns("isDAConsortiumSetup")
            Me.columndateDAConsortiumSetup = MyBase.Columns("dateDAConsortiumSetup")
            Me.columnbyDAConsortiumSetup = MyBase.Columns("byDAConsortiumSetup")
            Me.columnisDACCFFormsSent = MyBase.Columns("isDACCFFormsSent")
            Me.columndateDACCFFormsSent = MyBase.Columns("dateDACCFFormsSent")
            Me.columnbyDACCFFormsSent = MyBase.Columns("byDACCFFormsSent")
            Me.columnisDAClinicRelationshipsEstablished = MyBase.Columns("isDAClinicRelationshipsEstablished")
            Me.columndateDAClinicRelationshipsEstablished = MyBase.Columns("dateDAClinicRelationshipsEstablished")
            Me.columnbyDAClinicRelationshipsEstablished = MyBase.Columns("byDAClinicRelationshipsEstablished")
            Me.columnisDAReasonableSuspicionTraining = MyBase.Columns("isDAReasonableSuspicionTraining")
            Me.columndateDAReasonableSuspicionTraining = MyBase.Columns("dateDAReasonableSuspicionTraining")
            Me.columnbyDAReasonableSuspicionTraining = MyBase.Columns("byDAReasonableSuspicionTraining")
            Me.columnisRoadsideInspectionsEntered = MyBase.Columns("isRoadsideInspectionsEntered")
            Me.columndateRoadsideInspectionsEntered = MyBase.Columns("dateRoadsideInspectionsEntered")
            Me.columnbyRoadsideInspectionsEntered = MyBase.Columns("byRoadsideInspectionsEntered")
            Me.columnisSmsScoresEntered = MyBase.Columns("isSmsScoresEntered")
            Me.columndateSmsScoresEntered = MyBase.Columns("dateSmsScoresEntered")
            Me.columnbySmsScoresEntered = MyBase.Columns("bySmsScoresEntered")
            Me.columnisHazmatRegistration = MyBase.Columns("isHazmatRegistration")
            Me.columndateHazmatRegistration = MyBase.Columns("dateHazmatRegistration")
            Me.columnbyHazmatRegistration = MyBase.Columns("byHazmatRegistration")
            Me.columnisHazmatTrainingOnFile = MyBase.Columns("isHazmatTrainingOnFile")
            Me.columndateHazmatTrainingOnFile = MyBase.Columns("dateHazmatTrainingOnFile")
            Me.columnbyHazmatTrainingOnFile = MyBase.Columns("byHazmatTrainingOnFile")
            Me.columnisCompanyPolieisGenerated = MyBase.Columns("isCompanyPolieisGenerated")
            Me.columndateCompanyPolieisGenerated = MyBase.Columns("dateCompanyPolieisGenerated")
            Me.columnbyCompanyPolieisGenerated = MyBase.Columns("byCompanyPolieisGenerated")
            Me.columnisClientTrainingScheduled = MyBase.Columns("isClientTrainingScheduled")
            Me.columndateClientTrainingScheduled = MyBase.Columns("dateClientTrainingScheduled")
            Me.columnbyClientTrainingScheduled = MyBase.Columns("byClientTrainingScheduled")
            Me.columnisAccidentsEntered = MyBase.Columns("isAccidentsEntered")
            Me.columndateAccidentsEntered = MyBase.Columns("dateAccidentsEntered")
            Me.columnbyAccidentsEntered = MyBase.Columns("byAccidentsEntered")
            Me.columnisAccidentRegisterCreated = MyBase.Columns("isAccidentRegisterCreated")
            Me.columndateAccidentRegisterCreated = MyBase.Columns("dateAccidentRegisterCreated")
            Me.columnbyAccidentRegisterCreated = MyBase.Columns("byAccidentRegisterCreated")
            Me.columnisDachSetup = MyBase.Columns("isDachSetup")
            Me.columndateDachSetup = MyBase.Columns("dateDachSetup")
            Me.columnbyDachSetup = MyBase.Columns("byDachSetup")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnContractId = New Global.System.Data.DataColumn("ContractId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractId)
            Me.columnEnteredDate = New Global.System.Data.DataColumn("EnteredDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredDate)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnContractId1 = New Global.System.Data.DataColumn("ContractId1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractId1)
            Me.columnisSharefileAccountCreated = New Global.System.Data.DataColumn("isSharefileAccountCreated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisSharefileAccountCreated)
            Me.columndateSharefileAccountCreated = New Global.System.Data.DataColumn("dateSharefileAccountCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateSharefileAccountCreated)
            Me.columnbySharefileAccountCreated = New Global.System.Data.DataColumn("bySharefileAccountCreated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbySharefileAccountCreated)
            Me.columnisServiceItemsChecked = New Global.System.Data.DataColumn("isServiceItemsChecked", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisServiceItemsChecked)
            Me.columndateServiceItemsChecked = New Global.System.Data.DataColumn("dateServiceItemsChecked", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateServiceItemsChecked)
            Me.columnbyServiceItemsChecked = New Global.System.Data.DataColumn("byServiceItemsChecked", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyServiceItemsChecked)
            Me.columnisMCS150_OnFile = New Global.System.Data.DataColumn("isMCS150_OnFile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisMCS150_OnFile)
            Me.columndateMCS150_OnFile = New Global.System.Data.DataColumn("dateMCS150_OnFile", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateMCS150_OnFile)
            Me.columnbyMCS150_OnFile = New Global.System.Data.DataColumn("byMCS150_OnFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyMCS150_OnFile)
            Me.columnisMCS90_OnFile = New Global.System.Data.DataColumn("isMCS90_OnFile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisMCS90_OnFile)
            Me.columndateMCS90_OnFile = New Global.System.Data.DataColumn("dateMCS90_OnFile", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateMCS90_OnFile)
            Me.columnbyMCS90_OnFile = New Global.System.Data.DataColumn("byMCS90_OnFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyMCS90_OnFile)
            Me.columnisFmcsaPortalAccess = New Global.System.Data.DataColumn("isFmcsaPortalAccess", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisFmcsaPortalAccess)
            Me.columndateFmcsaPortalAccess = New Global.System.Data.DataColumn("dateFmcsaPortalAccess", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateFmcsaPortalAccess)
            Me.columnbyFmcsaPortalAccess = New Global.System.Data.DataColumn("byFmcsaPortalAccess", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyFmcsaPortalAccess)
            Me.columnisDriversEntered = New Global.System.Data.DataColumn("isDriversEntered", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDriversEntered)
            Me.columndateDriversEntered = New Global.System.Data.DataColumn("dateDriversEntered", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDriversEntered)
            Me.columnbyDriversEntered = New Global.System.Data.DataColumn("byDriversEntered", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDriversEntered)
            Me.columnisDriverFoldersCreated = New Global.System.Data.DataColumn("isDriverFoldersCreated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDriverFoldersCreated)
            Me.columndateDriverFoldersCreated = New Global.System.Data.DataColumn("dateDriverFoldersCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDriverFoldersCreated)
            Me.columnbyDriverFoldersCreated = New Global.System.Data.DataColumn("byDriverFoldersCreated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDriverFoldersCreated)
            Me.columnisVehiclesEntered = New Global.System.Data.DataColumn("isVehiclesEntered", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisVehiclesEntered)
            Me.columndateVehiclesEntered = New Global.System.Data.DataColumn("dateVehiclesEntered", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateVehiclesEntered)
            Me.columnbyVehiclesEntered = New Global.System.Data.DataColumn("byVehiclesEntered", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyVehiclesEntered)
            Me.columnisVehicleFoldersCreated = New Global.System.Data.DataColumn("isVehicleFoldersCreated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisVehicleFoldersCreated)
            Me.columndateVehicleFoldersCreated = New Global.System.Data.DataColumn("dateVehicleFoldersCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateVehicleFoldersCreated)
            Me.columnbyVehicleFoldersCreated = New Global.System.Data.DataColumn("byVehicleFoldersCreated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyVehicleFoldersCreated)
            Me.columnisDAConsortiumSetup = New Global.System.Data.DataColumn("isDAConsortiumSetup", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDAConsortiumSetup)
            Me.columndateDAConsortiumSetup = New Global.System.Data.DataColumn("dateDAConsortiumSetup", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDAConsortiumSetup)
            Me.columnbyDAConsortiumSetup = New Global.System.Data.DataColumn("byDAConsortiumSetup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDAConsortiumSetup)
            Me.columnisDACCFFormsSent = New Global.System.Data.DataColumn("isDACCFFormsSent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDACCFFormsSent)
            Me.columndateDACCFFormsSent = New Global.System.Data.DataColumn("dateDACCFFormsSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDACCFFormsSent)
            Me.columnbyDACCFFormsSent = New Global.System.Data.DataColumn("byDACCFFormsSent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDACCFFormsSent)
            Me.columnisDAClinicRelationshipsEstablished = New Global.System.Data.DataColumn("isDAClinicRelationshipsEstablished", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDAClinicRelationshipsEstablished)
            Me.columndateDAClinicRelationshipsEstablished = New Global.System.Data.DataColumn("dateDAClinicRelationshipsEstablished", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDAClinicRelationshipsEstablished)
            Me.columnbyDAClinicRelationshipsEstablished = New Global.System.Data.DataColumn("byDAClinicRelationshipsEstablished", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDAClinicRelationshipsEstablished)
            Me.columnisDAReasonableSuspicionTraining = New Global.System.Data.DataColumn("isDAReasonableSuspicionTraining", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDAReasonableSuspicionTraining)
            Me.columndateDAReasonableSuspicionTraining = New Global.System.Data.DataColumn("dateDAReasonableSuspicionTraining", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDAReasonableSuspicionTraining)
            Me.columnbyDAReasonableSuspicionTraining = New Global.System.Data.DataColumn("byDAReasonableSuspicionTraining", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDAReasonableSuspicionTraining)
            Me.columnisRoadsideInspectionsEntered = New Global.System.Data.DataColumn("isRoadsideInspectionsEntered", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisRoadsideInspectionsEntered)
            Me.columndateRoadsideInspectionsEntered = New Global.System.Data.DataColumn("dateRoadsideInspectionsEntered", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateRoadsideInspectionsEntered)
            Me.columnbyRoadsideInspectionsEntered = New Global.System.Data.DataColumn("byRoadsideInspectionsEntered", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyRoadsideInspectionsEntered)
            Me.columnisSmsScoresEntered = New Global.System.Data.DataColumn("isSmsScoresEntered", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisSmsScoresEntered)
            Me.columndateSmsScoresEntered = New Global.System.Data.DataColumn("dateSmsScoresEntered", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateSmsScoresEntered)
            Me.columnbySmsScoresEntered = New Global.System.Data.DataColumn("bySmsScoresEntered", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbySmsScoresEntered)
            Me.columnisHazmatRegistration = New Global.System.Data.DataColumn("isHazmatRegistration", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisHazmatRegistration)
            Me.columndateHazmatRegistration = New Global.System.Data.DataColumn("dateHazmatRegistration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateHazmatRegistration)
            Me.columnbyHazmatRegistration = New Global.System.Data.DataColumn("byHazmatRegistration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyHazmatRegistration)
            Me.columnisHazmatTrainingOnFile = New Global.System.Data.DataColumn("isHazmatTrainingOnFile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisHazmatTrainingOnFile)
            Me.columndateHazmatTrainingOnFile = New Global.System.Data.DataColumn("dateHazmatTrainingOnFile", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateHazmatTrainingOnFile)
            Me.columnbyHazmatTrainingOnFile = New Global.System.Data.DataColumn("byHazmatTrainingOnFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyHazmatTrainingOnFile)
            Me.columnisCompanyPolieisGenerated = New Global.System.Data.DataColumn("isCompanyPolieisGenerated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisCompanyPolieisGenerated)
            Me.columndateCompanyPolieisGenerated = New Global.System.Data.DataColumn("dateCompanyPolieisGenerated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateCompanyPolieisGenerated)
            Me.columnbyCompanyPolieisGenerated = New Global.System.Data.DataColumn("byCompanyPolieisGenerated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyCompanyPolieisGenerated)
            Me.columnisClientTrainingScheduled = New Global.System.Data.DataColumn("isClientTrainingScheduled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisClientTrainingScheduled)
            Me.columndateClientTrainingScheduled = New Global.System.Data.DataColumn("dateClientTrainingScheduled", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateClientTrainingScheduled)
            Me.columnbyClientTrainingScheduled = New Global.System.Data.DataColumn("byClientTrainingScheduled", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyClientTrainingScheduled)
            Me.columnisAccidentsEntered = New Global.System.Data.DataColumn("isAccidentsEntered", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisAccidentsEntered)
            Me.columndateAccidentsEntered = New Global.System.Data.DataColumn("dateAccidentsEntered", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateAccidentsEntered)
            Me.columnbyAccidentsEntered = New Global.System.Data.DataColumn("byAccidentsEntered", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyAccidentsEntered)
            Me.columnisAccidentRegisterCreated = New Global.System.Data.DataColumn("isAccidentRegisterCreated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisAccidentRegisterCreated)
            Me.columndateAccidentRegisterCreated = New Global.System.Data.DataColumn("dateAccidentRegisterCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateAccidentRegisterCreated)
            Me.columnbyAccidentRegisterCreated = New Global.System.Data.DataColumn("byAccidentRegisterCreated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyAccidentRegisterCreated)
            Me.columnisDachSetup = New Global.System.Data.DataColumn("isDachSetup", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisDachSetup)
            Me.columndateDachSetup = New Global.System.Data.DataColumn("dateDachSetup", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateDachSetup)
            Me.columnbyDachSetup = New Global.System.Data.DataColumn("byDachSetup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbyDachSetup)
            Me.columnName.MaxLength = 200
            Me.columnContractId.AutoIncrement = true
            Me.columnContractId.AutoIncrementSeed = -1
            Me.columnContractId.AutoIncrementStep = -1
            Me.columnContractId.AllowDBNull = false
            Me.columnContractId.ReadOnly = true
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.ReadOnly = true
            Me.columnbySharefileAccountCreated.MaxLength = 250
            Me.columnbyServiceItemsChecked.MaxLength = 250
            Me.columnbyMCS150_OnFile.MaxLength = 250
            Me.columnbyMCS90_OnFile.MaxLength = 250
            Me.columnbyFmcsaPortalAccess.MaxLength = 250
            Me.columnbyDriversEntered.MaxLength = 250
            Me.columnbyDriverFoldersCreated.MaxLength = 250
            Me.columnbyVehiclesEntered.MaxLength = 250
            Me.columnbyVehicleFoldersCreated.MaxLength = 250
            Me.columnbyDAConsortiumSetup.MaxLength = 250
            Me.columnbyDACCFFormsSent.MaxLength = 250
            Me.columnbyDAClinicRelationshipsEstablished.MaxLength = 250
            Me.columnbyDAReasonableSuspicionTraining.MaxLength = 250
            Me.columnbyRoadsideInspectionsEntered.MaxLength = 250
            Me.columnbySmsScoresEntered.MaxLength = 250
            Me.columnbyHazmatRegistration.MaxLength = 250
            Me.columnbyHazmatTrainingOnFile.MaxLength = 250
            Me.columnbyCompanyPolieisGenerated.MaxLength = 250
            Me.columnbyClientTrainingScheduled.MaxLength = 250
            Me.columnbyAccidentsEntered.MaxLength = 250
            Me.columnbyAccidentRegisterCreated.MaxLength = 250
            Me.columnbyDachSetup.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewNewClientChecklistDataTableRow() As NewClientChecklistDataTableRow
            Return CType(Me.NewRow,NewClientChecklistDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NewClientChecklistDataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NewClientChecklistDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent NewClientChecklistDataTableRowChanged(Me, New NewClientChecklistDataTableRowChangeEvent(CType(e.Row,NewClientChecklistDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent NewClientChecklistDataTableRowChanging(Me, New NewClientChecklistDataTableRowChangeEvent(CType(e.Row,NewClientChecklistDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent NewClientChecklistDataTableRowDeleted(Me, New NewClientChecklistDataTableRowChangeEvent(CType(e.Row,NewClientChecklistDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent NewClientChecklistDataTableRowDeleting(Me, New NewClientChecklistDataTableRowChangeEvent(CType(e.Row,NewClientChecklistDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveNewClientChecklistDataTableRow(ByVal row As NewClientChecklistDataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
