Namespace dsMVRByStateTableAdapters
    
    Partial Public Class MVRByStateTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal APIKey As String,  _
                    ByVal TranID As Global.System.Nullable(Of Long),  _
                    ByVal ContractID As Global.System.Nullable(Of Long),  _
                    ByVal RecordType As String,  _
                    ByVal DriverID As Global.System.Nullable(Of Long),  _
                    ByVal DLNumber As String,  _
                    ByVal DLState As String,  _
                    ByVal ResponseCode As String,  _
                    ByVal ResponseMessage As String,  _
                    ByVal OrderNumber As String,  _
                    ByVal PriorLicenseNumber As String,  _
                    ByVal FirstName As String,  _
                    ByVal MiddleName As String,  _
                    ByVal LastName As String,  _
                    ByVal DOB As Global.System.Nullable(Of Date),  _
                    ByVal aamvaLicenseStatus As String,  _
                    ByVal LicenseStatusCode As String,  _
                    ByVal LicenseStatusDesc As String,  _
                    ByVal aamvaCommercialLicenseStatus As String,  _
                    ByVal CommercialLicenseStatusCode As String,  _
                    ByVal CommercialLicenseStatusDesc As String,  _
                    ByVal IssueDate As Global.System.Nullable(Of Date),  _
                    ByVal ExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal OriginalIssueDate As Global.System.Nullable(Of Date),  _
                    ByVal LicenseClass As String,  _
                    ByVal LicenseTypeCode As String,  _
                    ByVal LicenseTypeDesc As String,  _
                    ByVal Street As String,  _
                    ByVal City As String,  _
                    ByVal State As String,  _
                    ByVal Zip As String,  _
                    ByVal ExpirationExemptionCode As String,  _
                    ByVal ExpirationExemptionDesc As String,  _
                    ByVal MIlitaryCode As String,  _
                    ByVal MedicalCertificationDrivingType As String,  _
                    ByVal MedicalCerifyDate As Global.System.Nullable(Of Date),  _
                    ByVal Restrictions As String,  _
                    ByVal MCDrivingType As String,  _
                    ByVal MCValid As Global.System.Nullable(Of Boolean),  _
                    ByVal MCCertifyDate As Global.System.Nullable(Of Date),  _
                    ByVal MCUnder21 As Global.System.Nullable(Of Boolean),  _
                    ByVal MCExaminationDate As Global.System.Nullable(Of Date),  _
                    ByVal MCExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal MCExaminerFirstName As String,  _
                    ByVal MCExaminerMiddleName As String,  _
                    ByVal MCExaminerLastName As String,  _
                    ByVal MCExaminerSuffixName As String,  _
                    ByVal MCExaminerPhoneNumber As String,  _
                    ByVal MCExaminerCertificateNumber As String,  _
                    ByVal MCExaminerCertificateJurisdiction As String,  _
                    ByVal MCExaminerRegistrationNumber As String,  _
                    ByVal MCWaiverEffectiveDate As Global.System.Nullable(Of Date),  _
                    ByVal MCWaiverExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal MCVarianceExpirationDuration As String,  _
                    ByVal MCVarianceEffectiveDate As Global.System.Nullable(Of Date),  _
                    ByVal MCVarianceExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal MCPerformanceEvaluationEffectiveDate As Global.System.Nullable(Of Date),  _
                    ByVal MCPerformanceEvaluationExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal MCRestrictions As String,  _
                    ByVal JsonData As String,  _
                    ByVal EnteredDate As Global.System.Nullable(Of Date),  _
                    ByVal ClientName As String,  _
                    ByVal RequestedBy As String,  _
                    ByVal Original_ID As Long,  _
                    ByVal Original_APIKey As String,  _
                    ByVal Original_TranID As Global.System.Nullable(Of Long),  _
                    ByVal Original_ContractID As Global.System.Nullable(Of Long),  _
                    ByVal Original_RecordType As String,  _
                    ByVal Original_DriverID As Global.System.Nullable(Of Long),  _
                    ByVal Original_DLNumber As String,  _
                    ByVal Original_DLState As String,  _
                    ByVal Original_ResponseCode As String,  _
                    ByVal Original_ResponseMessage As String,  _
                    ByVal Original_OrderNumber As String,  _
                    ByVal Original_PriorLicenseNumber As String,  _
                    ByVal Original_FirstName As String,  _
                    ByVal Original_MiddleName As String,  _
                    ByVal Original_LastName As String,  _
                    ByVal Original_DOB As Global.System.Nullable(Of Date),  _
                    ByVal Original_aamvaLicenseStatus As String,  _
                    ByVal Original_LicenseStatusCode As String,  _
                    ByVal Original_LicenseStatusDesc As String,  _
                    ByVal Original_aamvaCommercialLicenseStatus As String,  _
                    ByVal Original_CommercialLicenseStatusCode As String,  _
                    ByVal Original_CommercialLicenseStatusDesc As String,  _
                    ByVal Original_IssueDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_ExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_OriginalIssueDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_LicenseClass As String,  _
                    ByVal Original_LicenseTypeCode As String,  _
                    ByVal Original_LicenseTypeDesc As String,  _
                    ByVal Original_Street As String,  _
                    ByVal Original_City As String,  _
                    ByVal Original_State As String,  _
                    ByVal Original_Zip As String,  _
                    ByVal Original_ExpirationExemptionCode As String,  _
                    ByVal Original_ExpirationExemptionDesc As String,  _
                    ByVal Original_MIlitaryCode As String,  _
                    ByVal Original_MedicalCertificationDrivingType As String,  _
                    ByVal Original_MedicalCerifyDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_Restrictions As String,  _
                    ByVal Original_MCDrivingType As String,  _
                    ByVal Original_MCValid As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_MCCertifyDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCUnder21 As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_MCExaminationDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCExaminerFirstName As String,  _
                    ByVal Original_MCExaminerMiddleName As String,  _
                    ByVal Original_MCExaminerLastName As String,  _
                    ByVal Original_MCExaminerSuffixName As String,  _
                    ByVal Original_MCExaminerPhoneNumber As String,  _
                    ByVal Original_MCExaminerCertificateNumber As String,  _
                    ByVal Original_MCExaminerCertificateJurisdiction As String,  _
                    ByVal Original_MCExaminerRegistrationNumber As String,  _
                    ByVal Original_MCWaiverEffectiveDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCWaiverExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCVarianceExpirationDuration As String,  _
                    ByVal Original_MCVarianceEffectiveDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCVarianceExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCPerformanceEvaluationEffectiveDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCPerformanceEvaluationExpirationDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_MCRestrictions As String,  _
                    ByVal Original_EnteredDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_ClientName As String,  _
                    ByVal Original_RequestedBy As String) As Integer
            Return Me.Update(APIKey, TranID, ContractID, RecordType, DriverID, DLNumber, DLState, ResponseCode, ResponseMessage, OrderNumber, PriorLicenseNumber, FirstName, MiddleName, LastName, DOB, aamvaLicenseStatus, LicenseStatusCode, LicenseStatusDesc, aamvaCommercialLicenseStatus, CommercialLicenseStatusCode, CommercialLicenseStatusDesc, IssueDate, ExpirationDate, OriginalIssueDate, LicenseClass, LicenseTypeCode, LicenseTypeDesc, Street, City, State, Zip, ExpirationExemptionCode, ExpirationExemptionDesc, MIlitaryCode, MedicalCertificationDrivingType, MedicalCerifyDate, Restrictions, MCDrivingType, MCValid, MCCertifyDate, MCUnder21, MCExaminationDate, MCExpirationDate, MCExaminerFirstName, MCExaminerMiddleName, MCExaminerLastName, MCExaminerSuffixName, MCExaminerPhoneNumber, MCExaminerCertificateNumber, MCExaminerCertificateJurisdiction, MCExaminerRegistrationNumber, MCWaiverEffectiveDate, MCWaiverExpirationDate, MCVarianceExpirationDuration, MCVarianceEffectiveDate, MCVarianceExpirationDate, MCPerformanceEvaluationEffectiveDate, MCPerformanceEvaluationExpirationDate, MCRestrictions, JsonData, EnteredDate, ClientName, RequestedBy, Original_ID, Original_APIKey, Original_TranID, Original_ContractID, Original_RecordType, Original_DriverID, Original_DLNumber, Original_DLState, Original_ResponseCode, Original_ResponseMessage, Original_OrderNumber, Original_PriorLicenseNumber, Original_FirstName, Original_MiddleName, Original_LastName, Original_DOB, Original_aamvaLicenseStatus, Original_LicenseStatusCode, Original_LicenseStatusDesc, Original_aamvaCommercialLicenseStatus, Original_CommercialLicenseStatusCode, Original_CommercialLicenseStatusDesc, Original_IssueDate, Original_ExpirationDate, Original_OriginalIssueDate, Original_LicenseClass, Original_LicenseTypeCode, Original_LicenseTypeDesc, Original_Street, Original_City, Original_State, Original_Zip, Original_ExpirationExemptionCode, Original_ExpirationExemptionDesc, Original_MIlitaryCode, Original_MedicalCertificationDrivingType, Original_MedicalCerifyDate, Original_Restrictions, Original_MCDrivingType, Original_MCValid, Original_MCCertifyDate, Original_MCUnder21, Original_MCExaminationDate, Original_MCExpirationDate, Original_MCExaminerFirstName, Original_MCExaminerMiddleName, Original_MCExaminerLastName, Original_MCExaminerSuffixName, Original_MCExaminerPhoneNumber, Original_MCExaminerCertificateNumber, Original_MCExaminerCertificateJurisdiction, Original_MCExaminerRegistrationNumber, Original_MCWaiverEffectiveDate, Original_MCWaiverExpirationDate, Original_MCVarianceExpirationDuration, Original_MCVarianceEffectiveDate, Original_MCVarianceExpirationDate, Original_MCPerformanceEvaluationEffectiveDate, Original_MCPerformanceEvaluationExpirationDate, Original_MCRestrictions, Original_EnteredDate, Original_ClientName, Original_RequestedBy, Original_ID)
        End Function
    End Class
    
End Namespace
