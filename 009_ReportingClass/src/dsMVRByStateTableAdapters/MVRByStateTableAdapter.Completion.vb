' Completes the generated MVRByStateTableAdapter whose designer file is only partly in the repository: the adapter's
' fields, connection, SELECT command, Fill/GetData, the Update overloads and the full Update the short one calls.
Option Strict Off
Option Explicit On

Namespace dsMVRByStateTableAdapters

    Partial Public Class MVRByStateTableAdapter

        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        Private _clearBeforeFill As Boolean

        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub

        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then Me.Adapter.InsertCommand.Connection = value
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then Me.Adapter.DeleteCommand.Connection = value
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then Me.Adapter.UpdateCommand.Connection = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Connection = value
                    i = (i + 1)
                Loop
            End Set
        End Property

        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = value
                    i = (i + 1)
                Loop
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then Me.Adapter.DeleteCommand.Transaction = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then Me.Adapter.InsertCommand.Transaction = value
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then Me.Adapter.UpdateCommand.Transaction = value
            End Set
        End Property

        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.ReportingClass.My.MySettings.Default.CS
        End Sub

        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ID, APIKey, TranID, ContractID, RecordType, DriverID, DLNumber, DLState, ResponseCode, ResponseMessage, OrderNumber, PriorLicenseNumber, FirstName, MiddleName, LastName, DOB, aamvaLicenseStatus, LicenseStatusCode, LicenseStatusDesc, aamvaCommercialLicenseStatus, CommercialLicenseStatusCode, CommercialLicenseStatusDesc, IssueDate, ExpirationDate, OriginalIssueDate, LicenseClass, LicenseTypeCode, LicenseTypeDesc, Street, City, State, Zip, ExpirationExemptionCode, ExpirationExemptionDesc, MIlitaryCode, MedicalCertificationDrivingType, MedicalCerifyDate, Restrictions, MCDrivingType, MCValid, MCCertifyDate, MCUnder21, MCExaminationDate, MCExpirationDate, MCExaminerFirstName, MCExaminerMiddleName, MCExaminerLastName, MCExaminerSuffixName, MCExaminerPhoneNumber, MCExaminerCertificateNumber, MCExaminerCertificateJurisdiction, MCExaminerRegistrationNumber, MCWaiverEffectiveDate, MCWaiverExpirationDate, MCVarianceExpirationDuration, MCVarianceEffectiveDate, MCVarianceExpirationDate, MCPerformanceEvaluationEffectiveDate, MCPerformanceEvaluationExpirationDate, MCRestrictions, JsonData, EnteredDate, ClientName, RequestedBy FROM dbo.MVRByState"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        ''' <summary>
        ''' Loads all rows from the SELECT into the caller's table and returns the number of rows
        ''' the adapter added. With ClearBeforeFill True, a table holding 10 rows ends with only the
        ''' 8 rows a later fill returns. With it False, those 8 rows are loaded on top of the
        ''' existing ones.
        ''' </summary>
        Public Overloads Overridable Function Fill(ByVal dataTable As dsMVRByState.MVRByStateDataTable) As Integer
            ' SelectCommand is pointed at the SELECT on every call, because it is assigned only
            ' here and in GetData.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                ' Clearing first removes rows of every state, including unsaved added or edited
                ' rows, so pending changes in the table are lost before the load.
                dataTable.Clear
            End If
            ' DbDataAdapter.Fill opens a closed connection and closes it again when it is done. It
            ' leaves an open connection open, so a caller working inside a transaction keeps
            ' control of the connection.
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>
        ''' Returns a new table filled from the same SELECT. The row count from Fill is discarded,
        ''' and ClearBeforeFill plays no part because the table starts empty.
        ''' </summary>
        Public Overloads Overridable Function GetData() As dsMVRByState.MVRByStateDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsMVRByState.MVRByStateDataTable = New dsMVRByState.MVRByStateDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        ''' <summary>
        ''' Sends the table's pending changes through the adapter, which chooses the insert, update
        ''' or delete command from each row's state. Unchanged rows are skipped, and the total rows
        ''' affected is returned.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal dataTable As dsMVRByState.MVRByStateDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As dsMVRByState) As Integer
            ' The adapter finds the table inside the DataSet by the name MVRByState, so this
            ' overload depends on that exact table name.
            Return Me.Adapter.Update(dataSet, "MVRByState")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the one row in a one-element array so the array overload handles it. The
            ' result is 0 when the row has no pending change.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Saves only the given rows, in array order, and leaves other changed rows of the same
            ' table untouched.
            Return Me.Adapter.Update(dataRows)
        End Function

        ''' <summary>
        ''' Updates one database row without a DataRow. The arguments give the new values first,
        ''' then the Original_ values as last read, then ID. Each value is written into the
        ''' UpdateCommand parameter of the same name, and the command runs once. The result is the
        ''' count ExecuteNonQuery reports.
        ''' </summary>
        Public Overloads Overridable Function Update( _
                    ByVal APIKey As String, _
                    ByVal TranID As Global.System.Nullable(Of Long), _
                    ByVal ContractID As Global.System.Nullable(Of Long), _
                    ByVal RecordType As String, _
                    ByVal DriverID As Global.System.Nullable(Of Long), _
                    ByVal DLNumber As String, _
                    ByVal DLState As String, _
                    ByVal ResponseCode As String, _
                    ByVal ResponseMessage As String, _
                    ByVal OrderNumber As String, _
                    ByVal PriorLicenseNumber As String, _
                    ByVal FirstName As String, _
                    ByVal MiddleName As String, _
                    ByVal LastName As String, _
                    ByVal DOB As Global.System.Nullable(Of Date), _
                    ByVal aamvaLicenseStatus As String, _
                    ByVal LicenseStatusCode As String, _
                    ByVal LicenseStatusDesc As String, _
                    ByVal aamvaCommercialLicenseStatus As String, _
                    ByVal CommercialLicenseStatusCode As String, _
                    ByVal CommercialLicenseStatusDesc As String, _
                    ByVal IssueDate As Global.System.Nullable(Of Date), _
                    ByVal ExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal OriginalIssueDate As Global.System.Nullable(Of Date), _
                    ByVal LicenseClass As String, _
                    ByVal LicenseTypeCode As String, _
                    ByVal LicenseTypeDesc As String, _
                    ByVal Street As String, _
                    ByVal City As String, _
                    ByVal State As String, _
                    ByVal Zip As String, _
                    ByVal ExpirationExemptionCode As String, _
                    ByVal ExpirationExemptionDesc As String, _
                    ByVal MIlitaryCode As String, _
                    ByVal MedicalCertificationDrivingType As String, _
                    ByVal MedicalCerifyDate As Global.System.Nullable(Of Date), _
                    ByVal Restrictions As String, _
                    ByVal MCDrivingType As String, _
                    ByVal MCValid As Global.System.Nullable(Of Boolean), _
                    ByVal MCCertifyDate As Global.System.Nullable(Of Date), _
                    ByVal MCUnder21 As Global.System.Nullable(Of Boolean), _
                    ByVal MCExaminationDate As Global.System.Nullable(Of Date), _
                    ByVal MCExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal MCExaminerFirstName As String, _
                    ByVal MCExaminerMiddleName As String, _
                    ByVal MCExaminerLastName As String, _
                    ByVal MCExaminerSuffixName As String, _
                    ByVal MCExaminerPhoneNumber As String, _
                    ByVal MCExaminerCertificateNumber As String, _
                    ByVal MCExaminerCertificateJurisdiction As String, _
                    ByVal MCExaminerRegistrationNumber As String, _
                    ByVal MCWaiverEffectiveDate As Global.System.Nullable(Of Date), _
                    ByVal MCWaiverExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal MCVarianceExpirationDuration As String, _
                    ByVal MCVarianceEffectiveDate As Global.System.Nullable(Of Date), _
                    ByVal MCVarianceExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal MCPerformanceEvaluationEffectiveDate As Global.System.Nullable(Of Date), _
                    ByVal MCPerformanceEvaluationExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal MCRestrictions As String, _
                    ByVal JsonData As String, _
                    ByVal EnteredDate As Global.System.Nullable(Of Date), _
                    ByVal ClientName As String, _
                    ByVal RequestedBy As String, _
                    ByVal Original_ID As Long, _
                    ByVal Original_APIKey As String, _
                    ByVal Original_TranID As Global.System.Nullable(Of Long), _
                    ByVal Original_ContractID As Global.System.Nullable(Of Long), _
                    ByVal Original_RecordType As String, _
                    ByVal Original_DriverID As Global.System.Nullable(Of Long), _
                    ByVal Original_DLNumber As String, _
                    ByVal Original_DLState As String, _
                    ByVal Original_ResponseCode As String, _
                    ByVal Original_ResponseMessage As String, _
                    ByVal Original_OrderNumber As String, _
                    ByVal Original_PriorLicenseNumber As String, _
                    ByVal Original_FirstName As String, _
                    ByVal Original_MiddleName As String, _
                    ByVal Original_LastName As String, _
                    ByVal Original_DOB As Global.System.Nullable(Of Date), _
                    ByVal Original_aamvaLicenseStatus As String, _
                    ByVal Original_LicenseStatusCode As String, _
                    ByVal Original_LicenseStatusDesc As String, _
                    ByVal Original_aamvaCommercialLicenseStatus As String, _
                    ByVal Original_CommercialLicenseStatusCode As String, _
                    ByVal Original_CommercialLicenseStatusDesc As String, _
                    ByVal Original_IssueDate As Global.System.Nullable(Of Date), _
                    ByVal Original_ExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal Original_OriginalIssueDate As Global.System.Nullable(Of Date), _
                    ByVal Original_LicenseClass As String, _
                    ByVal Original_LicenseTypeCode As String, _
                    ByVal Original_LicenseTypeDesc As String, _
                    ByVal Original_Street As String, _
                    ByVal Original_City As String, _
                    ByVal Original_State As String, _
                    ByVal Original_Zip As String, _
                    ByVal Original_ExpirationExemptionCode As String, _
                    ByVal Original_ExpirationExemptionDesc As String, _
                    ByVal Original_MIlitaryCode As String, _
                    ByVal Original_MedicalCertificationDrivingType As String, _
                    ByVal Original_MedicalCerifyDate As Global.System.Nullable(Of Date), _
                    ByVal Original_Restrictions As String, _
                    ByVal Original_MCDrivingType As String, _
                    ByVal Original_MCValid As Global.System.Nullable(Of Boolean), _
                    ByVal Original_MCCertifyDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCUnder21 As Global.System.Nullable(Of Boolean), _
                    ByVal Original_MCExaminationDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCExaminerFirstName As String, _
                    ByVal Original_MCExaminerMiddleName As String, _
                    ByVal Original_MCExaminerLastName As String, _
                    ByVal Original_MCExaminerSuffixName As String, _
                    ByVal Original_MCExaminerPhoneNumber As String, _
                    ByVal Original_MCExaminerCertificateNumber As String, _
                    ByVal Original_MCExaminerCertificateJurisdiction As String, _
                    ByVal Original_MCExaminerRegistrationNumber As String, _
                    ByVal Original_MCWaiverEffectiveDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCWaiverExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCVarianceExpirationDuration As String, _
                    ByVal Original_MCVarianceEffectiveDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCVarianceExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCPerformanceEvaluationEffectiveDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCPerformanceEvaluationExpirationDate As Global.System.Nullable(Of Date), _
                    ByVal Original_MCRestrictions As String, _
                    ByVal Original_EnteredDate As Global.System.Nullable(Of Date), _
                    ByVal Original_ClientName As String, _
                    ByVal Original_RequestedBy As String, _
                    ByVal ID As Long) As Integer
            ' Parameter names, in the same order as the values array on the next line. Position i
            ' of one must describe position i of the other, so a new column goes in at the same
            ' index in both. JsonData has no Original_ entry, so no @Original_JsonData parameter
            ' is set here.
            Dim names() As String = {"APIKey", "TranID", "ContractID", "RecordType", "DriverID", "DLNumber", "DLState", "ResponseCode", "ResponseMessage", "OrderNumber", "PriorLicenseNumber", "FirstName", "MiddleName", "LastName", "DOB", "aamvaLicenseStatus", "LicenseStatusCode", "LicenseStatusDesc", "aamvaCommercialLicenseStatus", "CommercialLicenseStatusCode", "CommercialLicenseStatusDesc", "IssueDate", "ExpirationDate", "OriginalIssueDate", "LicenseClass", "LicenseTypeCode", "LicenseTypeDesc", "Street", "City", "State", "Zip", "ExpirationExemptionCode", "ExpirationExemptionDesc", "MIlitaryCode", "MedicalCertificationDrivingType", "MedicalCerifyDate", "Restrictions", "MCDrivingType", "MCValid", "MCCertifyDate", "MCUnder21", "MCExaminationDate", "MCExpirationDate", "MCExaminerFirstName", "MCExaminerMiddleName", "MCExaminerLastName", "MCExaminerSuffixName", "MCExaminerPhoneNumber", "MCExaminerCertificateNumber", "MCExaminerCertificateJurisdiction", "MCExaminerRegistrationNumber", "MCWaiverEffectiveDate", "MCWaiverExpirationDate", "MCVarianceExpirationDuration", "MCVarianceEffectiveDate", "MCVarianceExpirationDate", "MCPerformanceEvaluationEffectiveDate", "MCPerformanceEvaluationExpirationDate", "MCRestrictions", "JsonData", "EnteredDate", "ClientName", "RequestedBy", "Original_ID", "Original_APIKey", "Original_TranID", "Original_ContractID", "Original_RecordType", "Original_DriverID", "Original_DLNumber", "Original_DLState", "Original_ResponseCode", "Original_ResponseMessage", "Original_OrderNumber", "Original_PriorLicenseNumber", "Original_FirstName", "Original_MiddleName", "Original_LastName", "Original_DOB", "Original_aamvaLicenseStatus", "Original_LicenseStatusCode", "Original_LicenseStatusDesc", "Original_aamvaCommercialLicenseStatus", "Original_CommercialLicenseStatusCode", "Original_CommercialLicenseStatusDesc", "Original_IssueDate", "Original_ExpirationDate", "Original_OriginalIssueDate", "Original_LicenseClass", "Original_LicenseTypeCode", "Original_LicenseTypeDesc", "Original_Street", "Original_City", "Original_State", "Original_Zip", "Original_ExpirationExemptionCode", "Original_ExpirationExemptionDesc", "Original_MIlitaryCode", "Original_MedicalCertificationDrivingType", "Original_MedicalCerifyDate", "Original_Restrictions", "Original_MCDrivingType", "Original_MCValid", "Original_MCCertifyDate", "Original_MCUnder21", "Original_MCExaminationDate", "Original_MCExpirationDate", "Original_MCExaminerFirstName", "Original_MCExaminerMiddleName", "Original_MCExaminerLastName", "Original_MCExaminerSuffixName", "Original_MCExaminerPhoneNumber", "Original_MCExaminerCertificateNumber", "Original_MCExaminerCertificateJurisdiction", "Original_MCExaminerRegistrationNumber", "Original_MCWaiverEffectiveDate", "Original_MCWaiverExpirationDate", "Original_MCVarianceExpirationDuration", "Original_MCVarianceEffectiveDate", "Original_MCVarianceExpirationDate", "Original_MCPerformanceEvaluationEffectiveDate", "Original_MCPerformanceEvaluationExpirationDate", "Original_MCRestrictions", "Original_EnteredDate", "Original_ClientName", "Original_RequestedBy", "ID"}
            ' Each argument is boxed to Object here. A String passed as Nothing and a Nullable
            ' with no value both become Nothing, and the loop turns that into DBNull.
            Dim values() As Object = {APIKey, TranID, ContractID, RecordType, DriverID, DLNumber, DLState, ResponseCode, ResponseMessage, OrderNumber, PriorLicenseNumber, FirstName, MiddleName, LastName, DOB, aamvaLicenseStatus, LicenseStatusCode, LicenseStatusDesc, aamvaCommercialLicenseStatus, CommercialLicenseStatusCode, CommercialLicenseStatusDesc, IssueDate, ExpirationDate, OriginalIssueDate, LicenseClass, LicenseTypeCode, LicenseTypeDesc, Street, City, State, Zip, ExpirationExemptionCode, ExpirationExemptionDesc, MIlitaryCode, MedicalCertificationDrivingType, MedicalCerifyDate, Restrictions, MCDrivingType, MCValid, MCCertifyDate, MCUnder21, MCExaminationDate, MCExpirationDate, MCExaminerFirstName, MCExaminerMiddleName, MCExaminerLastName, MCExaminerSuffixName, MCExaminerPhoneNumber, MCExaminerCertificateNumber, MCExaminerCertificateJurisdiction, MCExaminerRegistrationNumber, MCWaiverEffectiveDate, MCWaiverExpirationDate, MCVarianceExpirationDuration, MCVarianceEffectiveDate, MCVarianceExpirationDate, MCPerformanceEvaluationEffectiveDate, MCPerformanceEvaluationExpirationDate, MCRestrictions, JsonData, EnteredDate, ClientName, RequestedBy, Original_ID, Original_APIKey, Original_TranID, Original_ContractID, Original_RecordType, Original_DriverID, Original_DLNumber, Original_DLState, Original_ResponseCode, Original_ResponseMessage, Original_OrderNumber, Original_PriorLicenseNumber, Original_FirstName, Original_MiddleName, Original_LastName, Original_DOB, Original_aamvaLicenseStatus, Original_LicenseStatusCode, Original_LicenseStatusDesc, Original_aamvaCommercialLicenseStatus, Original_CommercialLicenseStatusCode, Original_CommercialLicenseStatusDesc, Original_IssueDate, Original_ExpirationDate, Original_OriginalIssueDate, Original_LicenseClass, Original_LicenseTypeCode, Original_LicenseTypeDesc, Original_Street, Original_City, Original_State, Original_Zip, Original_ExpirationExemptionCode, Original_ExpirationExemptionDesc, Original_MIlitaryCode, Original_MedicalCertificationDrivingType, Original_MedicalCerifyDate, Original_Restrictions, Original_MCDrivingType, Original_MCValid, Original_MCCertifyDate, Original_MCUnder21, Original_MCExaminationDate, Original_MCExpirationDate, Original_MCExaminerFirstName, Original_MCExaminerMiddleName, Original_MCExaminerLastName, Original_MCExaminerSuffixName, Original_MCExaminerPhoneNumber, Original_MCExaminerCertificateNumber, Original_MCExaminerCertificateJurisdiction, Original_MCExaminerRegistrationNumber, Original_MCWaiverEffectiveDate, Original_MCWaiverExpirationDate, Original_MCVarianceExpirationDuration, Original_MCVarianceEffectiveDate, Original_MCVarianceExpirationDate, Original_MCPerformanceEvaluationEffectiveDate, Original_MCPerformanceEvaluationExpirationDate, Original_MCRestrictions, Original_EnteredDate, Original_ClientName, Original_RequestedBy, ID}
            ' This overload runs the adapter's UpdateCommand directly, so that command and a
            ' parameter for every name above must already exist. Its connection and transaction
            ' are whatever the Connection and Transaction setters last assigned.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.Adapter.UpdateCommand
            For i As Integer = 0 To names.Length - 1
                ' For example, names(14) is DOB. A Nullable(Of Date) with no value makes
                ' values(14) Nothing, so @DOB receives DBNull.Value, while a real date is passed
                ' through unchanged.
                command.Parameters("@" & names(i)).Value = If(values(i) Is Nothing, Global.System.DBNull.Value, values(i))
                ' Substring(9) drops the nine characters of "Original_", so Original_DOB leads to
                ' @IsNull_DOB. That flag is set only when the command defines it: 1 for a missing
                ' original value, otherwise 0. Original_ID is a Long and never Nothing, so its
                ' flag, if present, is always 0.
                If names(i).StartsWith("Original_") AndAlso command.Parameters.Contains("@IsNull_" & names(i).Substring(9)) Then
                    command.Parameters("@IsNull_" & names(i).Substring(9)).Value = If(values(i) Is Nothing, 1, 0)
                End If
            Next
            ' The state is captured before any opening so the Finally block can restore it. A
            ' connection the caller had open stays open, and one that was closed is opened for
            ' this call only.
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            ' This is a bitwise test for the Open flag, so any state without that flag leads to
            ' Open being called.
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Try
                ' Returns the number of rows the statement affected.
                Return command.ExecuteNonQuery
            Finally
                ' This runs whether ExecuteNonQuery succeeded or threw. It closes the connection
                ' only when it was Closed before the call.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
        End Function
    End Class
End Namespace
