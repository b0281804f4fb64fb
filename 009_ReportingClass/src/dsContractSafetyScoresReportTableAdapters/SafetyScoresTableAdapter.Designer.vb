Namespace dsContractSafetyScoresReportTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class SafetyScoresTableAdapter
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
            tableMapping.DataSetTable = "SafetyScoresDataTable"
            tableMapping.ColumnMappings.Add("ContractID", "ContractID")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("Address1", "Address1")
            tableMapping.ColumnMappings.Add("Address2", "Address2")
            tableMapping.ColumnMappings.Add("City", "City")
            tableMapping.ColumnMappings.Add("State", "State")
            tableMapping.ColumnMappings.Add("Zip", "Zip")
            tableMapping.ColumnMappings.Add("Phone1", "Phone1")
            tableMapping.ColumnMappings.Add("Phone2", "Phone2")
            tableMapping.ColumnMappings.Add("Fax", "Fax")
            tableMapping.ColumnMappings.Add("Email", "Email")
            tableMapping.ColumnMappings.Add("Website", "Website")
            tableMapping.ColumnMappings.Add("PrimaryContact", "PrimaryContact")
            tableMapping.ColumnMappings.Add("PrimaryContactPhone1", "PrimaryContactPhone1")
            tableMapping.ColumnMappings.Add("PrimaryContactEmail", "PrimaryContactEmail")
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("Score1", "Score1")
            tableMapping.ColumnMappings.Add("Score2", "Score2")
            tableMapping.ColumnMappings.Add("Score3", "Score3")
            tableMapping.ColumnMappings.Add("Score4", "Score4")
            tableMapping.ColumnMappings.Add("Score5", "Score5")
            tableMapping.ColumnMappings.Add("Score6", "Score6")
            tableMapping.ColumnMappings.Add("Score7", "Score7")
            tableMapping.ColumnMappings.Add("Score8", "Score8")
            tableMapping.ColumnMappings.Add("ScoreDate", "ScoreDate")
            tableMapping.ColumnMappings.Add("Notes", "Notes")
            tableMapping.ColumnMappings.Add("EnteredBy", "EnteredBy")
            tableMapping.ColumnMappings.Add("EnteredDate", "EnteredDate")
            tableMapping.ColumnMappings.Add("EditedBy", "EditedBy")
            tableMapping.ColumnMappings.Add("EditedDate", "EditedDate")
            tableMapping.ColumnMappings.Add("Score1Min", "Score1Min")
            tableMapping.ColumnMappings.Add("Score2Min", "Score2Min")
            tableMapping.ColumnMappings.Add("Score3Min", "Score3Min")
            tableMapping.ColumnMappings.Add("Score4Min", "Score4Min")
            tableMapping.ColumnMappings.Add("Score5Min", "Score5Min")
            tableMapping.ColumnMappings.Add("Score6Min", "Score6Min")
            tableMapping.ColumnMappings.Add("Score7Min", "Score7Min")
            tableMapping.ColumnMappings.Add("Score8Min", "Score8Min")
            tableMapping.ColumnMappings.Add("Score1Name", "Score1Name")
            tableMapping.ColumnMappings.Add("Score2Name", "Score2Name")
            tableMapping.ColumnMappings.Add("Score3Name", "Score3Name")
            tableMapping.ColumnMappings.Add("Score4Name", "Score4Name")
            tableMapping.ColumnMappings.Add("Score5Name", "Score5Name")
            tableMapping.ColumnMappings.Add("Score6Name", "Score6Name")
            tableMapping.ColumnMappings.Add("Score7Name", "Score7Name")
            tableMapping.ColumnMappings.Add("Score8Name", "Score8Name")
            tableMapping.ColumnMappings.Add("DOTNumber", "DOTNumber")
            tableMapping.ColumnMappings.Add("SafetyRating", "SafetyRating")
            tableMapping.ColumnMappings.Add("SupressData", "SupressData")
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
            Me._commandCollection(0).CommandText = "SELECT"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"SC.ID AS ContractID, SC.SafetyRating, C.Name,SC.Address1,SC.Address2,SC.City,S"& _ 
                "C.State,SC.Zip,SC.Phone1,SC.Phone2,SC.Fax,SC.Email,C.Website,SC.PrimaryContact,SC"& _ 
                ".PrimaryContactPhone1,SC.PrimaryContactEmail,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"S.ID,S.Score1,S"& _ 
                ".Score2,S.Score3,S.Score4,S.Score5,S.Score6,S.Score7,S.Score8,S.ScoreDate,S.Notes"& _ 
                ",S.EnteredBy,S.EnteredDate,S.EditedBy,S.EditedDate,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN"& _ 
                " C.PassengerCarrier=1 THEN SafetyScoreSetup.Score1Passenger WHEN C.HASMAT=1 THEN"& _ 
                " SafetyScoreSetup.Score1Hazmat ELSE SafetyScoreSetup.Score1 END AS Score1Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE "& _ 
                "WHEN C.PassengerCarrier=1 THEN SafetyScoreSetup.Score2Passenger WHEN C.HASMAT=1 T"& _ 
                "HEN SafetyScoreSetup.Score2Hazmat ELSE SafetyScoreSetup.Score2 END AS Score2Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)& _ 
                "CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreSetup.Score3Passenger WHEN C.HASMA"& _ 
                "T=1 THEN SafetyScoreSetup.Score3Hazmat ELSE SafetyScoreSetup.Score3 END AS Score3"& _ 
                "Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreSetup.Score4Passeng"& _ 
                "er WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score4Hazmat ELSE SafetyScoreSetup.Scor"& _ 
                "e4 END AS Score4Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreS"& _ 
                "etup.Score5Passenger WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score5Hazmat ELSE Safe"& _ 
                "tyScoreSetup.Score5 END AS Score5Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier"& _ 
                "=1 THEN SafetyScoreSetup.Score6Passenger WHEN C.HASMAT=1 THEN SafetyScoreSetup.S"& _ 
                "core6Hazmat ELSE SafetyScoreSetup.Score6 END AS Score6Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.Pa"& _ 
                "ssengerCarrier=1 THEN SafetyScoreSetup.Score7Passenger WHEN C.HASMAT=1 THEN Safet"& _ 
                "yScoreSetup.Score7Hazmat ELSE SafetyScoreSetup.Score7 END AS Score7Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHE"& _ 
                "N C.PassengerCarrier=1 THEN SafetyScoreSetup.Score8Passenger WHEN C.HASMAT=1 THEN"& _ 
                " SafetyScoreSetup.Score8Hazmat ELSE SafetyScoreSetup.Score8 END AS Score8Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"Safe"& _ 
                "tyScoreSetup.Score1Name,SafetyScoreSetup.Score2Name,SafetyScoreSetup.Score3Name,"& _ 
                "SafetyScoreSetup.Score4Name,SafetyScoreSetup.Score5Name,SafetyScoreSetup.Score6Na"& _ 
                "me,SafetyScoreSetup.Score7Name,SafetyScoreSetup.Score8Name,C.DOTNumber,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CAST("& _ 
                "0 AS BIT) SupressData"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM ServiceContract SC LEFT JOIN Customer C ON SC.Customer"& _ 
                "ID = C.ID LEFT JOIN SafetyScore S ON SC.ID = S.ContractID,SafetyScoreSetup "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE SC.ID "& _ 
                " IN (SELECT @ContractID UNION SELECT ChildID FROM Servic"& _ 
                "eContractParentChildMap WHERE ParentID=@contractId) AND ScoreDate BETWEEN @StartD"& _ 
                "ate AND @EndDate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"SC.ID AS ContractID, "& _ 
                "SC.SafetyRating, C.Name,SC.Address1,SC.Address2,SC.City,SC.State,SC.Zip,SC.Phone1"& _ 
                ",SC.Phone2,SC.Fax,SC.Email,C.Website,SC.PrimaryContact,SC.PrimaryContactPhone1,SC"& _ 
                ".PrimaryContactEmail,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"S.ID,S.Score1,S.Score2,S.Score3,S.Score4,S.Score5,S.Score"& _ 
                "6,S.Score7,S.Score8,S.ScoreDate,S.Notes,S.EnteredBy,S.EnteredDate,S.EditedBy,S.E"& _ 
                "ditedDate,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreSetup.Score1Passeng"& _ 
                "er WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score1Hazmat ELSE SafetyScoreSetup.Scor"& _ 
                "e1 END AS Score1Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreS"& _ 
                "etup.Score2Passenger WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score2Hazmat ELSE Safe"& _ 
                "tyScoreSetup.Score2 END AS Score2Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 TH"& _ 
                "EN SafetyScoreSetup.Score3Passenger WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score3"& _ 
                "Hazmat ELSE SafetyScoreSetup.Score3 END AS Score3Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerC"& _ 
                "arrier=1 THEN SafetyScoreSetup.Score4Passenger WHEN C.HASMAT=1 THEN SafetyScoreSe"& _ 
                "tup.Score4Hazmat ELSE SafetyScoreSetup.Score4 END AS Score4Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN"& _ 
                " C.PassengerCarrier=1 THEN SafetyScoreSetup.Score5Passenger WHEN C.HASMAT=1 THEN"& _ 
                " SafetyScoreSetup.Score5Hazmat ELSE SafetyScoreSetup.Score5 END AS Score5Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)& _ 
                "CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreSetup.Score6Passenger WHEN C.HASMA"& _ 
                "T=1 THEN SafetyScoreSetup.Score6Hazmat ELSE SafetyScoreSetup.Score6 END AS Score6"& _ 
                "Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreSetup.Score7Passeng"& _ 
                "er WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score7Hazmat ELSE SafetyScoreSetup.Scor"& _ 
                "e7 END AS Score7Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CASE WHEN C.PassengerCarrier=1 THEN SafetyScoreS"& _ 
                "etup.Score8Passenger WHEN C.HASMAT=1 THEN SafetyScoreSetup.Score8Hazmat ELSE Safe"& _ 
                "tyScoreSetup.Score8 END AS Score8Min,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"SafetyScoreSetup.Score1Name,Safety"& _ 
                "ScoreSetup.Score2Name,SafetyScoreSetup.Score3Name,SafetyScoreSetup.Score4Name,Saf"& _ 
                "etyScoreSetup.Score5Name,SafetyScoreSetup.Score6Name,SafetyScoreSetup.Score7Name,"& _ 
                "SafetyScoreSetup.Score8Name,C.DOTNumber,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"CAST(1 AS BIT) Supr"& _ 
                "essData"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID=C.ID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"LEF"& _ 
                "T JOIN SafetyScoreSetup  ON 1=1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"LEFT JOIN SafetyScore S ON SC.ID"& _ 
                "=S.ContractID AND 0=1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE SC.ID=@ContractID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"O"& _ 
                "RDER BY S.ScoreDate DESC,S.ID"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContractID", Global.System.Data.SqlDbType.BigInt, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartDate", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ScoreDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndDate", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ScoreDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsContractSafetyScoresReport.SafetyScoresDataTableDataTable, ByVal ContractID As Long, ByVal StartDate As Global.System.Nullable(Of Date), ByVal EndDate As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(ContractID,Long)
            If (StartDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(StartDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (EndDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(EndDate.Value,Date)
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
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal ContractID As Long, ByVal StartDate As Global.System.Nullable(Of Date), ByVal EndDate As Global.System.Nullable(Of Date)) As dsContractSafetyScoresReport.SafetyScoresDataTableDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(ContractID,Long)
            If (StartDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(StartDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (EndDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(EndDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As dsContractSafetyScoresReport.SafetyScoresDataTableDataTable = New dsContractSafetyScoresReport.SafetyScoresDataTableDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
