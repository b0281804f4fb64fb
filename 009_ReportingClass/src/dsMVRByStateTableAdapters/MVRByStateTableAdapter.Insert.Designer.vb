Option Strict Off
Option Explicit On

Namespace dsMVRByStateTableAdapters
    
    Partial Public Class MVRByStateTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal APIKey As String, ByVal TranID As Global.System.Nullable(Of Long), ByVal ContractID As Global.System.Nullable(Of Long), ByVal RecordType As String, ByVal DriverID As Global.System.Nullable(Of Long), ByVal DLNumber As String, ByVal DLState As String, ByVal ResponseCode As String, ByVal ResponseMessage As String, ByVal OrderNumber As String, ByVal PriorLicenseNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal DOB As Global.System.Nullable(Of Date), ByVal aamvaLicenseStatus As String, ByVal LicenseStatusCode As String, ByVal LicenseStatusDesc As String, ByVal aamvaCommercialLicenseStatus As String, ByVal CommercialLicenseStatusCode As String, ByVal CommercialLicenseStatusDesc As String, ByVal IssueDate As Global.System.Nullable(Of Date), ByVal ExpirationDate As Global.System.Nullable(Of Date), ByVal OriginalIssueDate As Global.System.Nullable(Of Date), ByVal LicenseClass As String, ByVal LicenseTypeCode As String, ByVal LicenseTypeDesc As String, ByVal Street As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ExpirationExemptionCode As String, ByVal ExpirationExemptionDesc As String, ByVal MIlitaryCode As String, ByVal MedicalCertificationDrivingType As String, ByVal MedicalCerifyDate As Global.System.Nullable(Of Date), ByVal Restrictions As String, ByVal MCDrivingType As String, ByVal MCValid As Global.System.Nullable(Of Boolean), ByVal MCCertifyDate As Global.System.Nullable(Of Date), ByVal MCUnder21 As Global.System.Nullable(Of Boolean), ByVal MCExaminationDate As Global.System.Nullable(Of Date), ByVal MCExpirationDate As Global.System.Nullable(Of Date), ByVal MCExaminerFirstName As String, ByVal MCExaminerMiddleName As String, ByVal MCExaminerLastName As String, ByVal MCExaminerSuffixName As String, ByVal MCExaminerPhoneNumber As String, ByVal MCExaminerCertificateNumber As String, ByVal MCExaminerCertificateJurisdiction As String, ByVal MCExaminerRegistrationNumber As String, ByVal MCWaiverEffectiveDate As Global.System.Nullable(Of Date), ByVal MCWaiverExpirationDate As Global.System.Nullable(Of Date), ByVal MCVarianceExpirationDuration As String, ByVal MCVarianceEffectiveDate As Global.System.Nullable(Of Date), ByVal MCVarianceExpirationDate As Global.System.Nullable(Of Date), ByVal MCPerformanceEvaluationEffectiveDate As Global.System.Nullable(Of Date), ByVal MCPerformanceEvaluationExpirationDate As Global.System.Nullable(Of Date), ByVal MCRestrictions As String, ByVal JsonData As String, ByVal EnteredDate As Global.System.Nullable(Of Date), ByVal ClientName As String, ByVal RequestedBy As String) As Integer
            If (APIKey Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(APIKey,String)
            End If
            If (TranID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(TranID.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (ContractID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(ContractID.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (RecordType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(RecordType,String)
            End If
            If (DriverID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(DriverID.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (DLNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(DLNumber,String)
            End If
            If (DLState Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(DLState,String)
            End If
            If (ResponseCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(ResponseCode,String)
            End If
            If (ResponseMessage Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(ResponseMessage,String)
            End If
            If (OrderNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(OrderNumber,String)
            End If
            If (PriorLicenseNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(PriorLicenseNumber,String)
            End If
            If (FirstName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(LastName,String)
            End If
            If (DOB.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(DOB.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (aamvaLicenseStatus Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(aamvaLicenseStatus,String)
            End If
            If (LicenseStatusCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(LicenseStatusCode,String)
            End If
            If (LicenseStatusDesc Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(LicenseStatusDesc,String)
            End If
            If (aamvaCommercialLicenseStatus Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(aamvaCommercialLicenseStatus,String)
            End If
            If (CommercialLicenseStatusCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(CommercialLicenseStatusCode,String)
            End If
            If (CommercialLicenseStatusDesc Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(CommercialLicenseStatusDesc,String)
            End If
            If (IssueDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(IssueDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (ExpirationDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(ExpirationDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (OriginalIssueDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(OriginalIssueDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (LicenseClass Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(LicenseClass,String)
            End If
            If (LicenseTypeCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(LicenseTypeCode,String)
            End If
            If (LicenseTypeDesc Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(LicenseTypeDesc,String)
            End If
            If (Street Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Street,String)
            End If
            If (City Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(City,String)
            End If
            If (State Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(State,String)
            End If
            If (Zip Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Zip,String)
            End If
            If (ExpirationExemptionCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(ExpirationExemptionCode,String)
            End If
            If (ExpirationExemptionDesc Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(ExpirationExemptionDesc,String)
            End If
            If (MIlitaryCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(MIlitaryCode,String)
            End If
            If (MedicalCertificationDrivingType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(MedicalCertificationDrivingType,String)
            End If
            If (MedicalCerifyDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(MedicalCerifyDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Restrictions Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Restrictions,String)
            End If
            If (MCDrivingType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(MCDrivingType,String)
            End If
            If (MCValid.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(MCValid.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (MCCertifyDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(MCCertifyDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (MCUnder21.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(MCUnder21.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (MCExaminationDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(MCExaminationDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (MCExpirationDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(MCExpirationDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (MCExaminerFirstName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(MCExaminerFirstName,String)
            End If
            If (MCExaminerMiddleName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(MCExaminerMiddleName,String)
            End If
            If (MCExaminerLastName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(MCExaminerLastName,String)
            End If
            If (MCExaminerSuffixName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(MCExaminerSuffixName,String)
            End If
            If (MCExaminerPhoneNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(MCExaminerPhoneNumber,String)
            End If
            If (MCExaminerCertificateNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(MCExaminerCertificateNumber,String)
            End If
            If (MCExaminerCertificateJurisdiction Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(MCExaminerCertificateJurisdiction,String)
            End If
            If (MCExaminerRegistrationNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(MCExaminerRegistrationNumber,String)
            End If
            If (MCWaiverEffectiveDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(MCWaiverEffectiveDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (MCWaiverExpirationDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(MCWaiverExpirationDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (MCVarianceExpirationDuration Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(MCVarianceExpirationDuration,String)
            End If
            If (MCVarianceEffectiveDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(MCVarianceEffectiveDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (MCVarianceExpirationDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(MCVarianceExpirationDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (MCPerformanceEvaluationEffectiveDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(MCPerformanceEvaluationEffectiveDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (MCPerformanceEvaluationExpirationDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(MCPerformanceEvaluationExpirationDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (MCRestrictions Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(MCRestrictions,String)
            End If
            If (JsonData Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(JsonData,String)
            End If
            If (EnteredDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(EnteredDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (ClientName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(ClientName,String)
            End If
            If (RequestedBy Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(RequestedBy,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
