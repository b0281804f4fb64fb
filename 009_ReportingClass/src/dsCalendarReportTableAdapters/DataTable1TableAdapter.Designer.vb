Option Strict Off
Option Explicit On

Namespace dsCalendarReportTableAdapters
    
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
            tableMapping.ColumnMappings.Add("CustomerName", "CustomerName")
            tableMapping.ColumnMappings.Add("ContractID", "ContractID")
            tableMapping.ColumnMappings.Add("ItemID", "ItemID")
            tableMapping.ColumnMappings.Add("ItemDate", "ItemDate")
            tableMapping.ColumnMappings.Add("ItemDesc", "ItemDesc")
            tableMapping.ColumnMappings.Add("LongDesc", "LongDesc")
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
            Me._commandCollection(0).CommandText = " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, CAST(CAST"& _ 
                "(MONTH(DLExpire) AS VARCHAR) + '/' + CAST(DAY(DLExpire) AS VARCHAR) + '/' + CAS"& _ 
                "T(YEAR(DLExpire) AS VARCHAR) AS Date) AS ItemDate,'DL Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND CAST(Driver.DLExpire AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.DLExpire AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(MCExpire) AS VARCHAR) + '/' + CAST(DAY(MCExpire) AS VARCHAR) + '/' + CAST(YEAR(MC"& _ 
                "Expire) AS VARCHAR) AS Date) AS ItemDate,'MC Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND CAST(Driver.MCExpire AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.MCExpire AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(MCMVRExpire) AS VARCHAR) + '/' + CAST(DAY(MCMVRExpire) AS VARCHAR) + '/' + CAST(YEAR(M"& _ 
                "CMVRExpire) AS VARCHAR) AS Date) AS ItemDate,'MCMVR Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND CAST(Driver.MCMVRExpire AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.MCMVRExpire AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(MVRExpire) AS VARCHAR) + '/' + CAST(DAY(MVRExpire) AS VARCHAR) + '/' + CAST(YEA"& _ 
                "R(MVRExpire) AS VARCHAR) AS Date) AS ItemDate,'Annual MVR Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND CAST(Driver.MVRExpire AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.MVRExpire AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(COVExpire) AS VARCHAR) + '/' + CAST(DAY(COVExpire) AS VARCHAR) + '/' + CAST(YEAR"& _ 
                "(COVExpire) AS VARCHAR) AS Date) AS ItemDate,'Annual COV Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND CAST(Driver.COVExpire AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.COVExpire AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(HazmatTrainingExpiration) AS VARCHAR) + '/' + CAST(DAY(HazmatTrainingExpirati"& _ 
                "on) AS VARCHAR) + '/' + CAST(YEAR(HazmatTrainingExpiration) AS VARCHAR) AS Date) "& _ 
                "AS ItemDate,'Hazmat Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND Driver.H=1 AND CAST(Driver.HazmatTrainingExpiration AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.HazmatTrainingExpiration AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Driver.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TWICExpiration) AS VARCHAR) + '/' + CAST(DAY(TWICExpiration) AS VARCHAR) + '/' "& _ 
                "+ CAST(YEAR(TWICExpiration) AS VARCHAR) AS Date) AS ItemDate,'TWIC Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Driver.LastName + ', ' + Driver.FirstName AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Driver.Terminated=0 AND Driver.TWIC=1 AND CAST(Driver.TWICExpiration AS DATE) >= @startDate AND "& _ 
                "CAST(Driver.TWICExpiration AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ServiceContract.ID,ServiceContract.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(HazmatExpirationDate) AS VARCHAR) + '/' + CAST(DAY(HazmatExpirationDate) AS "& _ 
                "VARCHAR) + '/' + CAST(YEAR(HazmatExpirationDate) AS VARCHAR) AS Date) AS ItemDate, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " 'Client Hazmat Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Customer.Name + ' - ' + ' Hazmat Expire' AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE ServiceContract.Status = 'Active' AND Customer.HASMAT=1 AND CAST(ServiceContract.HazmatExpirationDate AS DATE) "& _ 
                ">= @startDate AND CAST(ServiceContract.HazmatExpirationDate AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ServiceContract.ID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,RegistrationDoc.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(ExpDate) AS VARCHAR) + '/' + CAST(DAY(ExpDate) "& _ 
                "AS VARCHAR) + '/' + CAST(YEAR(ExpDate) AS VARCHAR) AS Date) AS ItemDate,'Reg Doc Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " RegistrationDocType.Name AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM RegistrationDoc LEFT JOIN ServiceContract ON RegistrationDoc.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN RegistrationDoctype ON RegistrationDoc.TypeID = RegistrationDocType.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE CAST(ExpDate AS DATE) >= @startDate AND CAST(ExpDate AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TagExpiration) AS VARCHAR) + '/' + CAST(DAY(TagExpiration) AS VARCHAR) + '/' + CAST(YEAR(TagExpirati"& _ 
                "on) AS VARCHAR) AS Date) AS ItemDate,'Tag Exp' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND CAST(TagExpiration AS DATE) >= @startDate AND CAST(TagExpiration AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(PAIDue) AS VARCHAR) + '/' + CAST(DAY(PAIDue) AS VARCHAR) + '/' + CAST(YEAR(PAIDue) AS VARCHAR) AS Date) A"& _ 
                "S ItemDate,'PAI Due' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear + ' | ' + Vehicle.VIN AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND CAST(PAIDue AS DATE) >= @startDate AND CAST(PAIDue AS DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TankerVExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerVExpireDate) AS VARCHAR) + '/' + C"& _ 
                "AST(YEAR(TankerVExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle V' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND TankerVExpire=1 AND CAST(TankerVExpireDate AS DATE) >= @startDate AND CAST(TankerVExpireDate AS DATE) <= "& _ 
                "@endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TankerKExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerKExpireDate) AS VARCHAR) + '/' + C"& _ 
                "AST(YEAR(TankerKExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle K' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND TankerKExpire=1 AND CAST(TankerKExpireDate AS DATE) >= @startDate AND CAST(TankerKExpireDate AS DATE) <= "& _ 
                "@endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TankerIExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerIExpireDate) AS VARCHAR) + '/' + C"& _ 
                "AST(YEAR(TankerIExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle I' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND TankerIExpire=1 AND CAST(TankerIExpireDate AS DATE) >= @startDate AND CAST(TankerIExpireDate AS DATE) <= "& _ 
                "@endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TankerPExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerPExpireDate) AS VARCHAR) + '/' + C"& _ 
                "AST(YEAR(TankerPExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle P' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND TankerPExpire=1 AND CAST(TankerPExpireDate AS DATE) >= @startDate AND CAST(TankerPExpireDate AS DATE) <= "& _ 
                "@endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Vehicle.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(TankerEExpireDate) AS VARCHAR) + '/' + CAST(DAY(TankerEExpireDate) AS VARCHAR) + '/' + C"& _ 
                "AST(YEAR(TankerEExpireDate) AS VARCHAR) AS Date) AS ItemDate,'Vehicle E' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " Vehicle.Unit + ' | ' + VehicleType.Name + ' | ' + Vehicle.Make + ' | ' + Vehicle.UnitYear AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Vehicle.NotInService=0 AND TankerEExpire=1 AND CAST(TankerEExpireDate AS DATE) >= @startDate AND CAST(TankerEExpireDate AS DATE) <= "& _ 
                "@endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) UNION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " (SELECT Customer.Name AS CustomerName,ContractID,Issues.ID AS ItemID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " CAST(CAST(MONTH(DueDate) AS VARCHAR) + '/' + CAST(DAY(DueDate) AS VARCHAR) + '/' + CAST(YEAR(D"& _ 
                "ueDate) AS VARCHAR) AS Date) AS ItemDate,'Issue' AS ItemDesc,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " REPLACE(REPLACE( Issues.Category + ' - ' + Issues.Description + ' (' + Issues.ItemDesc + ')'"& _ 
                ",'(AUTO ISSUE) ',''),'Driver: ','')  AS LongDesc"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM Issues LEFT JOIN ServiceContract ON Issues.ContractID = ServiceContract.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " WHERE Issues.Status='Open' AND  CAST(Issues.DueDate AS DATE) >= @startDate AND CAST(Issues.DueDate AS "& _ 
                "DATE) <= @endDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " AND ContractID IN (@contractIds)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ORDER BY ItemDate,CustomerName,ContractID,ItemDesc "
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@startDate", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@endDate", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@contractIds", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsCalendarReport.DataTable1DataTable, ByVal startDate As String, ByVal endDate As String, ByVal contractIds As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (startDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("startDate")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(startDate,String)
            End If
            If (endDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("endDate")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(endDate,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(contractIds,Long)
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
        Public Overloads Overridable Function GetData(ByVal startDate As String, ByVal endDate As String, ByVal contractIds As Long) As dsCalendarReport.DataTable1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (startDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("startDate")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(startDate,String)
            End If
            If (endDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("endDate")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(endDate,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(contractIds,Long)
            Dim dataTable As dsCalendarReport.DataTable1DataTable = New dsCalendarReport.DataTable1DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
