Option Strict On
Option Explicit On

Namespace dsAppSafetyHistoryTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class AppSafetyHistoryTableAdapter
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
            tableMapping.DataSetTable = "AppSafetyHistoryDataTable"
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("Address1", "Address1")
            tableMapping.ColumnMappings.Add("City", "City")
            tableMapping.ColumnMappings.Add("State", "State")
            tableMapping.ColumnMappings.Add("Zip", "Zip")
            tableMapping.ColumnMappings.Add("DOTNumber", "DOTNumber")
            tableMapping.ColumnMappings.Add("applicantName", "applicantName")
            tableMapping.ColumnMappings.Add("applicantSocial", "applicantSocial")
            tableMapping.ColumnMappings.Add("Company", "Company")
            tableMapping.ColumnMappings.Add("Address", "Address")
            tableMapping.ColumnMappings.Add("City1", "City1")
            tableMapping.ColumnMappings.Add("State1", "State1")
            tableMapping.ColumnMappings.Add("Zip1", "Zip1")
            tableMapping.ColumnMappings.Add("Phone", "Phone")
            tableMapping.ColumnMappings.Add("Fax", "Fax")
            tableMapping.ColumnMappings.Add("EmploymentStart", "EmploymentStart")
            tableMapping.ColumnMappings.Add("EmploymentEnd", "EmploymentEnd")
            tableMapping.ColumnMappings.Add("SignatureId", "SignatureId")
            tableMapping.ColumnMappings.Add("sigDate", "sigDate")
            tableMapping.ColumnMappings.Add("historyId", "historyId")
            tableMapping.ColumnMappings.Add("applicantNameLast", "applicantNameLast")
            tableMapping.ColumnMappings.Add("applicantNameFirst", "applicantNameFirst")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.CS
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = vbCrLf & _
                "                      SELECT" & vbCrLf & _
                vbCrLf & _
                "                      -- Header" & vbCrLf & _
                "                      cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber," & vbCrLf & _
                "                      applicantNameLast, applicantNameFirst," & vbCrLf & _
                vbCrLf & _
                "                      applicantNameLast + ', ' + applicantNameFirst + ISNULL(' ' + applicantNameMiddle, '') + ISNULL(', ' + applicantNameSuffix, '') AS applicantName," & vbCrLf & _
                "                      dbo.MaskSocial(applicantSocial) AS applicantSocial," & vbCrLf & _
                vbCrLf & _
                "                      history.id AS historyId," & vbCrLf & _
                "                      history.Company, history.Address, history.City, history.State, history.Zip, history.Phone, history.Fax," & vbCrLf & _
                "                      history.EmploymentStart, history.EmploymentEnd," & vbCrLf & _
                "                      SignatureId, sig.dateSigned AS sigDate" & vbCrLf & _
                vbCrLf & _
                "                      FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationSafetyHistory history" & vbCrLf & _
                "                      LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = history.SignatureId" & vbCrLf & _
                "                      LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplication app ON app.id=history.AppId" & vbCrLf & _
                "                      LEFT JOIN ServiceContract contract ON contract.id = app.clientId" & vbCrLf & _
                "                      LEFT JOIN Customer cust ON cust.id = contract.customerId" & vbCrLf & _
                "                      WHERE app.id=@appId"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@appId", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = vbCrLf & _
                "                      SELECT" & vbCrLf & _
                vbCrLf & _
                "                      -- Header" & vbCrLf & _
                "                      cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber," & vbCrLf & _
                "                      applicantNameLast, applicantNameFirst," & vbCrLf & _
                vbCrLf & _
                "                      applicantNameLast + ', ' + applicantNameFirst + ISNULL(' ' + applicantNameMiddle, '') + ISNULL(', ' + applicantNameSuffix, '') AS applicantName," & vbCrLf & _
                "                      dbo.MaskSocial(applicantSocial) AS applicantSocial," & vbCrLf & _
                vbCrLf & _
                "                      history.id AS historyId," & vbCrLf & _
                "                      history.Company, history.Address, history.City, history.State, history.Zip, history.Phone, history.Fax," & vbCrLf & _
                "                      history.EmploymentStart, history.EmploymentEnd," & vbCrLf & _
                "                      SignatureId, sig.dateSigned AS sigDate" & vbCrLf & _
                vbCrLf & _
                "                      FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationSafetyHistory history" & vbCrLf & _
                "                      LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = history.SignatureId" & vbCrLf & _
                "                      LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplication app ON app.id=history.AppId" & vbCrLf & _
                "                      LEFT JOIN ServiceContract contract ON contract.id = app.clientId" & vbCrLf & _
                "                      LEFT JOIN Customer cust ON cust.id = contract.customerId" & vbCrLf & _
                "                      WHERE app.id=@appId AND SignatureId=@sigId"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@appId", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sigId", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "SignatureId", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = vbCrLf & _
                "                      SELECT" & vbCrLf & _
                vbCrLf & _
                "                      -- Header" & vbCrLf & _
                "                      cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber," & vbCrLf & _
                "                      applicantNameLast, applicantNameFirst," & vbCrLf & _
                vbCrLf & _
                "                      applicantNameLast + ', ' + applicantNameFirst + ISNULL(' ' + applicantNameMiddle, '') + ISNULL(', ' + applicantNameSuffix, '') AS applicantName," & vbCrLf & _
                "                      dbo.MaskSocial(applicantSocial) AS applicantSocial," & vbCrLf & _
                vbCrLf & _
                "                      history.id AS historyId," & vbCrLf & _
                "                      history.Company, history.Address, history.City, history.State, history.Zip, history.Phone, history.Fax," & vbCrLf & _
                "                      history.EmploymentStart, history.EmploymentEnd," & vbCrLf & _
                "                      SignatureId, sig.dateSigned AS sigDate" & vbCrLf & _
                vbCrLf & _
                "                      FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationSafetyHistory history" & vbCrLf & _
                "                      LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = history.SignatureId" & vbCrLf & _
                "                      LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplication app ON app.id=history.AppId" & vbCrLf & _
                "                      LEFT JOIN ServiceContract contract ON contract.id = @targetId" & vbCrLf & _
                "                      LEFT JOIN Customer cust ON cust.id = contract.customerId" & vbCrLf & _
                "                      WHERE app.id=@appId AND SignatureId=@sigId"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@targetId", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@appId", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sigId", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "SignatureId", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable, ByVal appId As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(appId,Long)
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
        Public Overloads Overridable Function GetData(ByVal appId As Long) As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(appId,Long)
            Dim dataTable As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable = New dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySigId(ByVal dataTable As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable, ByVal appId As Long, ByVal sigId As Global.System.Nullable(Of Long)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(appId,Long)
            If (sigId.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(sigId.Value,Long)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBySigId(ByVal appId As Long, ByVal sigId As Global.System.Nullable(Of Long)) As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(appId,Long)
            If (sigId.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(sigId.Value,Long)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable = New dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySigIdAndTarget(ByVal dataTable As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable, ByVal targetId As Long, ByVal appId As Long, ByVal sigId As Global.System.Nullable(Of Long)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(targetId,Long)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(appId,Long)
            If (sigId.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(sigId.Value,Long)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBySigIdAndTarget(ByVal targetId As Long, ByVal appId As Long, ByVal sigId As Global.System.Nullable(Of Long)) As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(targetId,Long)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(appId,Long)
            If (sigId.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(sigId.Value,Long)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable = New dsAppSafetyHistory.AppSafetyHistoryDataTableDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
