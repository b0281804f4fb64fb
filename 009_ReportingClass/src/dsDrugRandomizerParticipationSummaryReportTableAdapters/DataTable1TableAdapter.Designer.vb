Option Strict Off
Option Explicit On

Namespace dsDrugRandomizerParticipationSummaryReportTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class DataTable1TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "DataTable1"
            tableMapping.ColumnMappings.Add("ProfileID", "ProfileID")
            tableMapping.ColumnMappings.Add("CustomerName", "CustomerName")
            tableMapping.ColumnMappings.Add("ContractID", "ContractID")
            tableMapping.ColumnMappings.Add("PrimaryContact", "PrimaryContact")
            tableMapping.ColumnMappings.Add("PrimaryContactAddress", "PrimaryContactAddress")
            tableMapping.ColumnMappings.Add("PrimaryContactCity", "PrimaryContactCity")
            tableMapping.ColumnMappings.Add("PrimaryContactState", "PrimaryContactState")
            tableMapping.ColumnMappings.Add("PrimaryContactZip", "PrimaryContactZip")
            tableMapping.ColumnMappings.Add("PrimaryContactPhone1", "PrimaryContactPhone1")
            tableMapping.ColumnMappings.Add("PrimaryContactPhone2", "PrimaryContactPhone2")
            tableMapping.ColumnMappings.Add("PrimaryContactFax", "PrimaryContactFax")
            tableMapping.ColumnMappings.Add("PrimaryContactEmail", "PrimaryContactEmail")
            tableMapping.ColumnMappings.Add("ProfileName", "ProfileName")
            tableMapping.ColumnMappings.Add("TestID", "TestID")
            tableMapping.ColumnMappings.Add("TestDate", "TestDate")
            tableMapping.ColumnMappings.Add("DrugPoolSize", "DrugPoolSize")
            tableMapping.ColumnMappings.Add("AlcoholPoolSize", "AlcoholPoolSize")
            tableMapping.ColumnMappings.Add("DrugSelected", "DrugSelected")
            tableMapping.ColumnMappings.Add("AlcoholSelected", "AlcoholSelected")
            tableMapping.ColumnMappings.Add("ClientPoolSize", "ClientPoolSize")
            tableMapping.ColumnMappings.Add("SelectedDrug", "SelectedDrug")
            tableMapping.ColumnMappings.Add("SelectedAlcohol", "SelectedAlcohol")
            tableMapping.ColumnMappings.Add("CompletedDrug", "CompletedDrug")
            tableMapping.ColumnMappings.Add("CompletedAlcohol", "CompletedAlcohol")
            tableMapping.ColumnMappings.Add("Drug", "Drug")
            tableMapping.ColumnMappings.Add("Alcohol", "Alcohol")
            tableMapping.ColumnMappings.Add("TotalCompletedDrug", "TotalCompletedDrug")
            tableMapping.ColumnMappings.Add("TotalCompletedAlcohol", "TotalCompletedAlcohol")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.ReportingClass.My.MySettings.Default.CS
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ClientList.ProfileID,ClientList.CustomerName,ClientList.ContractID,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ClientList.PrimaryContact,ClientList.PrimaryContactAddress,ClientList.PrimaryContactCity,"& _ 
                "ClientList.PrimaryContactState,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ClientList.PrimaryContactZip,ClientList.PrimaryContactPhone1,ClientList.PrimaryContactPhone2,"& _ 
                "ClientList.PrimaryContactFax,ClientList.PrimaryContactEmail,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " DrugRandomizerProfile.Name AS ProfileName,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.TestID,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.TestDate,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.DrugPoolSize,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.AlcoholPoolSize,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.DrugSelected,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.AlcoholSelected,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(ID) FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestReportDetail.ContractID=CLientList.ContractID"& _ 
                " AND DrugRandomizerTestReportDetail.GroupName='Random Selection - Eligible Pool') AS ClientPoolSize,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1) AS SelectedDrug,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.alcoholSelection=1) AS SelectedAlcohol,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest"& _ 
                " ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1"& _ 
                " AND DrugAlcoholTest.Completed=1) AS CompletedDrug,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest"& _ 
                " ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.AlcoholSelection=1"& _ 
                " AND DrugAlcoholTest.Completed=1) AS CompletedAlcohol,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ISNULL(ManualTest.Drug,0) AS Drug,ISNULL(ManualTest.Alcohol,0) AS Alcohol"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ,T2.TotalCompletedDrug,T2.TotalCompletedAlcohol"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " From"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName, SC.ID AS ContractID,SC.RandomDrugPoolProfileID AS ProfileID,SC.PrimaryContact,"& _ 
                "SC.PrimaryContactAddress,SC.PrimaryContactCity,SC.PrimaryContactState,SC.PrimaryContactZip,SC.PrimaryContactPhone1,"& _ 
                "SC.PrimaryContactPhone2,SC.PrimaryContactFax,SC.PrimaryContactEmail FROM ServiceContract SC LEFT JOIN Customer"& _ 
                " ON SC.CustomerID=Customer.ID) ClientList"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Left Join"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT DISTINCT ContractID,ProfileID,DrugRandomizerTest.ID AS TestID,DrugRandomizerTest.TestDate,"& _ 
                "DrugRandomizerTest.DrugPoolSize,DrugRandomizerTest.AlcoholPoolSize,DrugRandomizerTest.DrugSelected,"& _ 
                "DrugRandomizerTest.AlcoholSelected FROM DrugRandomizerTestReportDetail LEFT JOIN DrugRandomizerTest"& _ 
                " ON DrugRandomizerTestReportDetail.TestID=DrugRandomizerTest.ID) TestList"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ON ClientList.ContractID=TestList.ContractID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN DrugRandomizerProfile ON TestList.ProfileID=DrugRandomizerProfile.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN (SELECT ServiceContract.ID, CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END AS Qtr,"& _ 
                " SUM(CASE WHEN DrugAlcoholTest.TestTypeID=3 THEN 1 ELSE 0 END) AS Drug,SUM(CASE WHEN DrugAlcoholTest.TestTypeID=4 THEN 1 ELSE 0 END) AS Alcohol "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM DrugRandomizerProfile LEFT JOIN ServiceContract ON DrugRandomizerProfile.ID=ServiceContract.RandomDrugPoolProfileID"& _ 
                " LEFT JOIN DrugAlcoholTest ON ServiceContract.ID=DrugAlcoholTest.ContractID AND (DrugRandomizerProfile.DrugTestTypeID=DrugAlcoholTest.TestTypeID"& _ 
                " OR DrugRandomizerProfile.AlcoholTestTypeID=DrugAlcoholTest.TestTypeID) LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID"& _ 
                " LEFT JOIN DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID"& _ 
                " LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Where ServiceContract.ID IN (@clientIds) AND ServiceContract.Status='Active' AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@endDate)"& _ 
                " AND DrugAlcoholTest.TestDate<=@endDate AND DrugAlcoholTest.Completed=1 AND DrugRandomizerTestDetail.TestID IS NULL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " GROUP BY ServiceContract.ID,CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) ManualTest ON ClientList.ContractID=ManualTest.ID AND CASE WHEN MONTH(TestList.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(TestList.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(TestList.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(TestList.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(TestList.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(TestList.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(TestList.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) END=ManualTest.Qtr"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN (SELECT TestID,ISNULL(SUM(CompletedDrug+Drug),0) AS TotalCompletedDrug,ISNULL(SUM(CompletedAlcohol+Alcohol),0) AS TotalCompletedAlcohol FROM ("&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " SELECT "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ClientList.ProfileID,ClientList.CustomerName,ClientList.ContractID,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ClientList.PrimaryContact,ClientList.PrimaryContactAddress,ClientList.PrimaryContactCity,"& _ 
                "ClientList.PrimaryContactState,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ClientList.PrimaryContactZip,ClientList.PrimaryContactPhone1,ClientList.PrimaryContactPhone2,"& _ 
                "ClientList.PrimaryContactFax,ClientList.PrimaryContactEmail,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " DrugRandomizerProfile.Name AS ProfileName,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.TestID,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.TestDate,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.DrugPoolSize,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.AlcoholPoolSize,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.DrugSelected,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " TestList.AlcoholSelected,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(ID) FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestReportDetail.ContractID=CLientList.ContractID"& _ 
                " AND DrugRandomizerTestReportDetail.GroupName='Random Selection - Eligible Pool') AS ClientPoolSize,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1) AS SelectedDrug,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.alcoholSelection=1) AS SelectedAlcohol,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest"& _ 
                " ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1"& _ 
                " AND DrugAlcoholTest.Completed=1) AS CompletedDrug,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest"& _ 
                " ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID WHERE DrugRandomizerTestDetail.TestID=TestList.TestID"& _ 
                " AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.AlcoholSelection=1"& _ 
                " AND DrugAlcoholTest.Completed=1) AS CompletedAlcohol,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ISNULL(ManualTest.Drug,0) AS Drug,ISNULL(ManualTest.Alcohol,0) AS Alcohol"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " From"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName, SC.ID AS ContractID,SC.RandomDrugPoolProfileID AS ProfileID,SC.PrimaryContact,"& _ 
                "SC.PrimaryContactAddress,SC.PrimaryContactCity,SC.PrimaryContactState,SC.PrimaryContactZip,SC.PrimaryContactPhone1,"& _ 
                "SC.PrimaryContactPhone2,SC.PrimaryContactFax,SC.PrimaryContactEmail FROM ServiceContract SC LEFT JOIN Customer"& _ 
                " ON SC.CustomerID=Customer.ID) ClientList"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Left Join"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT DISTINCT ContractID,ProfileID,DrugRandomizerTest.ID AS TestID,DrugRandomizerTest.TestDate,"& _ 
                "DrugRandomizerTest.DrugPoolSize,DrugRandomizerTest.AlcoholPoolSize,DrugRandomizerTest.DrugSelected,"& _ 
                "DrugRandomizerTest.AlcoholSelected FROM DrugRandomizerTestReportDetail LEFT JOIN DrugRandomizerTest"& _ 
                " ON DrugRandomizerTestReportDetail.TestID=DrugRandomizerTest.ID) TestList"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ON ClientList.ContractID=TestList.ContractID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN DrugRandomizerProfile ON TestList.ProfileID=DrugRandomizerProfile.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN (SELECT ServiceContract.ID, CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END AS Qtr,"& _ 
                " SUM(CASE WHEN DrugAlcoholTest.TestTypeID=3 THEN 1 ELSE 0 END) AS Drug,SUM(CASE WHEN DrugAlcoholTest.TestTypeID=4 THEN 1 ELSE 0 END) AS Alcohol "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM DrugRandomizerProfile LEFT JOIN ServiceContract ON DrugRandomizerProfile.ID=ServiceContract.RandomDrugPoolProfileID"& _ 
                " LEFT JOIN DrugAlcoholTest ON ServiceContract.ID=DrugAlcoholTest.ContractID AND (DrugRandomizerProfile.DrugTestTypeID=DrugAlcoholTest.TestTypeID"& _ 
                " OR DrugRandomizerProfile.AlcoholTestTypeID=DrugAlcoholTest.TestTypeID) LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID"& _ 
                " LEFT JOIN DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID"& _ 
                " LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Where ServiceContract.ID IN (@clientIds) AND ServiceContract.Status='Active' AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@endDate)"& _ 
                " AND DrugAlcoholTest.TestDate<=@endDate AND DrugAlcoholTest.Completed=1 AND DrugRandomizerTestDetail.TestID IS NULL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " GROUP BY ServiceContract.ID,CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) ManualTest ON ClientList.ContractID=ManualTest.ID AND CASE WHEN MONTH(TestList.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(TestList.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(TestList.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(TestList.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(TestList.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(TestList.TestDate) AS VARCHAR)"& _ 
                " WHEN MONTH(TestList.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) END=ManualTest.Qtr"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE ((TestList.TestDate >= @startDate AND TestList.TestDate <= @endDate) OR TestList.TestDate IS NULL)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ClientList.ContractID IN (@clientIds)) T GROUP BY T.TestID) T2 ON TestList.TestID=T2.TestID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE ((TestList.TestDate >= @startDate AND TestList.TestDate <= @endDate) OR TestList.TestDate IS NULL)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ClientList.ContractID IN (@clientIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ORDER BY ClientList.CustomerName,ClientList.ContractID"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@startDate", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "TestDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@endDate", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "TestDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@clientIds", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsDrugRandomizerParticipationSummaryReport.DataTable1DataTable, ByVal startDate As Global.System.Nullable(Of Date), ByVal endDate As Global.System.Nullable(Of Date), ByVal clientIds As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (startDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(startDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (endDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(endDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(clientIds,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal startDate As Global.System.Nullable(Of Date), ByVal endDate As Global.System.Nullable(Of Date), ByVal clientIds As Integer) As dsDrugRandomizerParticipationSummaryReport.DataTable1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (startDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(startDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (endDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(endDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(clientIds,Integer)
            Dim dataTable As dsDrugRandomizerParticipationSummaryReport.DataTable1DataTable = New dsDrugRandomizerParticipationSummaryReport.DataTable1DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
