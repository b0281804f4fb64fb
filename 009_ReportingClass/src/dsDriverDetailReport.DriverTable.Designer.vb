Partial Public Class dsDriverDetailReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DriverDetailReportDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of DriverDetailReportDataTableRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnContractID = New Global.System.Data.DataColumn("ContractID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractID)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleName = New Global.System.Data.DataColumn("MiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnPhone1 = New Global.System.Data.DataColumn("Phone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone1)
            Me.columnPhone2 = New Global.System.Data.DataColumn("Phone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone2)
            Me.columnPhone3 = New Global.System.Data.DataColumn("Phone3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone3)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnDOB = New Global.System.Data.DataColumn("DOB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOB)
            Me.columnSSN = New Global.System.Data.DataColumn("SSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSN)
            Me.columnPassportNo = New Global.System.Data.DataColumn("PassportNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportNo)
            Me.columnPassportExpiration = New Global.System.Data.DataColumn("PassportExpiration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportExpiration)
            Me.columnDLNumber = New Global.System.Data.DataColumn("DLNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLNumber)
            Me.columnDLState = New Global.System.Data.DataColumn("DLState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLState)
            Me.columnDLClass = New Global.System.Data.DataColumn("DLClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLClass)
            Me.columnDLExpire = New Global.System.Data.DataColumn("DLExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLExpire)
            Me.columnMCExpire = New Global.System.Data.DataColumn("MCExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExpire)
            Me.columnMVRExpire = New Global.System.Data.DataColumn("MVRExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMVRExpire)
            Me.columnCOVExpire = New Global.System.Data.DataColumn("COVExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOVExpire)
            Me.columnPreEmp = New Global.System.Data.DataColumn("PreEmp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreEmp)
            Me.columnHireDate = New Global.System.Data.DataColumn("HireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHireDate)
            Me.columnTerminated = New Global.System.Data.DataColumn("Terminated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminated)
            Me.columnTermDate = New Global.System.Data.DataColumn("TermDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermDate)
            Me.columnTerminatedReason = New Global.System.Data.DataColumn("TerminatedReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminatedReason)
            Me.columnSuspended = New Global.System.Data.DataColumn("Suspended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuspended)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnImageBlob = New Global.System.Data.DataColumn("ImageBlob", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageBlob)
            Me.columnEnteredBy = New Global.System.Data.DataColumn("EnteredBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredBy)
            Me.columnEnteredDate = New Global.System.Data.DataColumn("EnteredDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredDate)
            Me.columnEditedBy = New Global.System.Data.DataColumn("EditedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditedBy)
            Me.columnEditedDate = New Global.System.Data.DataColumn("EditedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditedDate)
            Me.columnCDL = New Global.System.Data.DataColumn("CDL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDL)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnPassportExpire = New Global.System.Data.DataColumn("PassportExpire", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportExpire)
            Me.columnTWIC = New Global.System.Data.DataColumn("TWIC", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTWIC)
            Me.columnTWICExpiration = New Global.System.Data.DataColumn("TWICExpiration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTWICExpiration)
            Me.columnH = New Global.System.Data.DataColumn("H", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnH)
            Me.columnT = New Global.System.Data.DataColumn("T", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT)
            Me.columnN = New Global.System.Data.DataColumn("N", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnP = New Global.System.Data.DataColumn("P", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP)
            Me._columnS = New Global.System.Data.DataColumn("S", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me._columnS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnS")
            Me._columnS.ExtendedProperties.Add("Generator_UserColumnName", "S")
            MyBase.Columns.Add(Me._columnS)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            Me.columnHazmatTrainingExpiration = New Global.System.Data.DataColumn("HazmatTrainingExpiration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHazmatTrainingExpiration)
            Me.columnDocApplication = New Global.System.Data.DataColumn("DocApplication", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocApplication)
            Me.columnDocEntryLevelTraining = New Global.System.Data.DataColumn("DocEntryLevelTraining", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocEntryLevelTraining)
            Me.columnDocPrevEmployerRequest = New Global.System.Data.DataColumn("DocPrevEmployerRequest", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocPrevEmployerRequest)
            Me.columnDocPreEmployDrugTestResults = New Global.System.Data.DataColumn("DocPreEmployDrugTestResults", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocPreEmployDrugTestResults)
            Me.columnDocCCF = New Global.System.Data.DataColumn("DocCCF", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocCCF)
            Me.columnDocComplianceWCDLRequirements = New Global.System.Data.DataColumn("DocComplianceWCDLRequirements", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocComplianceWCDLRequirements)
            Me.columnDocDAPolicyReceipt = New Global.System.Data.DataColumn("DocDAPolicyReceipt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocDAPolicyReceipt)
            Me.columnDocDAPrevDisclosure = New Global.System.Data.DataColumn("DocDAPrevDisclosure", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocDAPrevDisclosure)
            Me.columnDocStatementOnDutyHours = New Global.System.Data.DataColumn("DocStatementOnDutyHours", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocStatementOnDutyHours)
            Me.columnDocCOV = New Global.System.Data.DataColumn("DocCOV", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocCOV)
            Me.columnDocMVR = New Global.System.Data.DataColumn("DocMVR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocMVR)
            Me.columnDocCopyOfDL = New Global.System.Data.DataColumn("DocCopyOfDL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocCopyOfDL)
            Me.columnDocMedCard = New Global.System.Data.DataColumn("DocMedCard", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocMedCard)
            Me.columnDocAnnualMVR = New Global.System.Data.DataColumn("DocAnnualMVR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocAnnualMVR)
            Me.columnDOCRoadTest = New Global.System.Data.DataColumn("DOCRoadTest", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOCRoadTest)
            Me.columnHOSRequired = New Global.System.Data.DataColumn("HOSRequired", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOSRequired)
            Me.columnLogRequired = New Global.System.Data.DataColumn("LogRequired", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogRequired)
            Me.columnIntraInter = New Global.System.Data.DataColumn("IntraInter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntraInter)
            Me.columnMCMVRExpire = New Global.System.Data.DataColumn("MCMVRExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCMVRExpire)
            Me.columnDocNRCME = New Global.System.Data.DataColumn("DocNRCME", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocNRCME)
            Me.columnApplicantOnly = New Global.System.Data.DataColumn("ApplicantOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicantOnly)
            Me.columnCDLSuspended = New Global.System.Data.DataColumn("CDLSuspended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLSuspended)
            Me.columnOtherDateEnabled = New Global.System.Data.DataColumn("OtherDateEnabled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDateEnabled)
            Me.columnOtherDateDesc = New Global.System.Data.DataColumn("OtherDateDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDateDesc)
            Me.columnOtherDate = New Global.System.Data.DataColumn("OtherDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDate)
            Me.columnCDLExperience = New Global.System.Data.DataColumn("CDLExperience", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLExperience)
            Me.columnUnregulated = New Global.System.Data.DataColumn("Unregulated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnregulated)
            Me.columnDocMVRReleaseForm = New Global.System.Data.DataColumn("DocMVRReleaseForm", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocMVRReleaseForm)
            Me.columnWithin100AirMiles = New Global.System.Data.DataColumn("Within100AirMiles", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithin100AirMiles)
            Me.columnDocCellPhonePolicy = New Global.System.Data.DataColumn("DocCellPhonePolicy", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocCellPhonePolicy)
            Me.columnDocHOSPolicy = New Global.System.Data.DataColumn("DocHOSPolicy", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocHOSPolicy)
            Me.columnDAOnly = New Global.System.Data.DataColumn("DAOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAOnly)
            Me.columnPreQual = New Global.System.Data.DataColumn("PreQual", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreQual)
            Me.columnDPQRequestMade = New Global.System.Data.DataColumn("DPQRequestMade", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQRequestMade)
            Me.columnDPQMVRCompleted = New Global.System.Data.DataColumn("DPQMVRCompleted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQMVRCompleted)
            Me.columnDPQMVRCompletedDate = New Global.System.Data.DataColumn("DPQMVRCompletedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQMVRCompletedDate)
            Me.columnDPQMVRCompletedBy = New Global.System.Data.DataColumn("DPQMVRCompletedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQMVRCompletedBy)
            Me.columnDPQPSPCompleted = New Global.System.Data.DataColumn("DPQPSPCompleted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQPSPCompleted)
            Me.columnDPQPSPCompletedDate = New Global.System.Data.DataColumn("DPQPSPCompletedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQPSPCompletedDate)
            Me.columnDPQPSPCompletedBy = New Global.System.Data.DataColumn("DPQPSPCompletedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQPSPCompletedBy)
            Me.columnDPQCriminalBackgroundCheckCompleted = New Global.System.Data.DataColumn("DPQCriminalBackgroundCheckCompleted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCriminalBackgroundCheckCompleted)
            Me.columnDPQCriminalBackgroundCheckCompletedDate = New Global.System.Data.DataColumn("DPQCriminalBackgroundCheckCompletedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCriminalBackgroundCheckCompletedDate)
            Me.columnDPQCriminalBackgroundCheckCompletedBy = New Global.System.Data.DataColumn("DPQCriminalBackgroundCheckCompletedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCriminalBackgroundCheckCompletedBy)
            Me.columnDPQDrugTestResultsReceived = New Global.System.Data.DataColumn("DPQDrugTestResultsReceived", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDrugTestResultsReceived)
            Me.columnDPQDrugTestResultsReceivedDate = New Global.System.Data.DataColumn("DPQDrugTestResultsReceivedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDrugTestResultsReceivedDate)
            Me.columnDPQDrugTestResultsReceivedBy = New Global.System.Data.DataColumn("DPQDrugTestResultsReceivedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDrugTestResultsReceivedBy)
            Me.columnDPQInitialReviewSent = New Global.System.Data.DataColumn("DPQInitialReviewSent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQInitialReviewSent)
            Me.columnDPQInitialReviewSentDate = New Global.System.Data.DataColumn("DPQInitialReviewSentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQInitialReviewSentDate)
            Me.columnDPQInitialReviewSentBy = New Global.System.Data.DataColumn("DPQInitialReviewSentBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQInitialReviewSentBy)
            Me.columnDPQShareFile = New Global.System.Data.DataColumn("DPQShareFile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQShareFile)
            Me.columnDPQShareFileDate = New Global.System.Data.DataColumn("DPQShareFileDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQShareFileDate)
            Me.columnDPQShareFileBy = New Global.System.Data.DataColumn("DPQShareFileBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQShareFileBy)
            Me.columnDPQSPH1 = New Global.System.Data.DataColumn("DPQSPH1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPH1)
            Me.columnDPQSPHDate1 = New Global.System.Data.DataColumn("DPQSPHDate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHDate1)
            Me.columnDPQSPHBy1 = New Global.System.Data.DataColumn("DPQSPHBy1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHBy1)
            Me.columnDPQSPH2 = New Global.System.Data.DataColumn("DPQSPH2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPH2)
            Me.columnDPQSPHDate2 = New Global.System.Data.DataColumn("DPQSPHDate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHDate2)
            Me.columnDPQSPHBy2 = New Global.System.Data.DataColumn("DPQSPHBy2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHBy2)
            Me.columnDPQSPH3 = New Global.System.Data.DataColumn("DPQSPH3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPH3)
            Me.columnDPQSPHDate3 = New Global.System.Data.DataColumn("DPQSPHDate3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHDate3)
            Me.columnDPQSPHBy3 = New Global.System.Data.DataColumn("DPQSPHBy3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHBy3)
            Me.columnDPQComplete = New Global.System.Data.DataColumn("DPQComplete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQComplete)
            Me.columnDPQCompleteDate = New Global.System.Data.DataColumn("DPQCompleteDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCompleteDate)
            Me.columnDPQCompleteBy = New Global.System.Data.DataColumn("DPQCompleteBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCompleteBy)
            Me.columnDPQNotHired = New Global.System.Data.DataColumn("DPQNotHired", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQNotHired)
            Me.columnDPQHired = New Global.System.Data.DataColumn("DPQHired", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQHired)
            Me.columnDPQHireDate = New Global.System.Data.DataColumn("DPQHireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQHireDate)
            Me.columnWebAppId = New Global.System.Data.DataColumn("WebAppId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebAppId)
            Me.columnSSNCrypt = New Global.System.Data.DataColumn("SSNCrypt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSNCrypt)
            Me.columnDLNumberCrypt = New Global.System.Data.DataColumn("DLNumberCrypt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLNumberCrypt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnName.MaxLength = 200
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnFirstName.MaxLength = 50
            Me.columnMiddleName.MaxLength = 50
            Me.columnLastName.MaxLength = 50
            Me.columnSuffix.MaxLength = 50
            Me.columnAddress1.MaxLength = 50
            Me.columnAddress2.MaxLength = 50
            Me.columnCity.MaxLength = 50
            Me.columnState.MaxLength = 50
            Me.columnZip.MaxLength = 50
            Me.columnPhone1.MaxLength = 50
            Me.columnPhone2.MaxLength = 50
            Me.columnPhone3.MaxLength = 50
            Me.columnEmail.MaxLength = 100
            Me.columnSSN.MaxLength = 50
            Me.columnPassportNo.MaxLength = 50
            Me.columnDLNumber.MaxLength = 50
            Me.columnDLState.MaxLength = 50
            Me.columnDLClass.MaxLength = 50
            Me.columnTerminatedReason.MaxLength = 250
            Me.columnNotes.MaxLength = 500
            Me.columnEnteredBy.MaxLength = 50
            Me.columnEditedBy.MaxLength = 50
            Me.columnLocation.MaxLength = 250
            Me.columnRestrictions.MaxLength = 250
            Me.columnIntraInter.MaxLength = 50
            Me.columnOtherDateDesc.MaxLength = 50
            Me.columnDPQMVRCompletedBy.MaxLength = 250
            Me.columnDPQPSPCompletedBy.MaxLength = 250
            Me.columnDPQCriminalBackgroundCheckCompletedBy.MaxLength = 250
            Me.columnDPQDrugTestResultsReceivedBy.MaxLength = 250
            Me.columnDPQInitialReviewSentBy.MaxLength = 250
            Me.columnDPQShareFileBy.MaxLength = 250
            Me.columnDPQSPHBy1.MaxLength = 250
            Me.columnDPQSPHBy2.MaxLength = 250
            Me.columnDPQSPHBy3.MaxLength = 250
            Me.columnDPQCompleteBy.MaxLength = 250
            Me.columnSSNCrypt.ReadOnly = true
            Me.columnSSNCrypt.MaxLength = 150
            Me.columnDLNumberCrypt.ReadOnly = true
            Me.columnDLNumberCrypt.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDriverDetailReportDataTableRow() As DriverDetailReportDataTableRow
            Return CType(Me.NewRow,DriverDetailReportDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DriverDetailReportDataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DriverDetailReportDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DriverDetailReportDataTableRowChanged(Me, New DriverDetailReportDataTableRowChangeEvent(CType(e.Row,DriverDetailReportDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DriverDetailReportDataTableRowChanging(Me, New DriverDetailReportDataTableRowChangeEvent(CType(e.Row,DriverDetailReportDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DriverDetailReportDataTableRowDeleted(Me, New DriverDetailReportDataTableRowChangeEvent(CType(e.Row,DriverDetailReportDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DriverDetailReportDataTableRowDeleting(Me, New DriverDetailReportDataTableRowChangeEvent(CType(e.Row,DriverDetailReportDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDriverDetailReportDataTableRow(ByVal row As DriverDetailReportDataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
