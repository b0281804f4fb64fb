Option Strict Off
Option Explicit On

Partial Public Class dsDriverDetailReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DriverDetailReportDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of DriverDetailReportDataTableRow)
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnContractID As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnMiddleName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnSuffix As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnZip As Global.System.Data.DataColumn
        
        Private columnPhone1 As Global.System.Data.DataColumn
        
        Private columnPhone2 As Global.System.Data.DataColumn
        
        Private columnPhone3 As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnDOB As Global.System.Data.DataColumn
        
        Private columnSSN As Global.System.Data.DataColumn
        
        Private columnPassportNo As Global.System.Data.DataColumn
        
        Private columnPassportExpiration As Global.System.Data.DataColumn
        
        Private columnDLNumber As Global.System.Data.DataColumn
        
        Private columnDLState As Global.System.Data.DataColumn
        
        Private columnDLClass As Global.System.Data.DataColumn
        
        Private columnDLExpire As Global.System.Data.DataColumn
        
        Private columnMCExpire As Global.System.Data.DataColumn
        
        Private columnMVRExpire As Global.System.Data.DataColumn
        
        Private columnCOVExpire As Global.System.Data.DataColumn
        
        Private columnPreEmp As Global.System.Data.DataColumn
        
        Private columnHireDate As Global.System.Data.DataColumn
        
        Private columnTerminated As Global.System.Data.DataColumn
        
        Private columnTermDate As Global.System.Data.DataColumn
        
        Private columnTerminatedReason As Global.System.Data.DataColumn
        
        Private columnSuspended As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnImageBlob As Global.System.Data.DataColumn
        
        Private columnEnteredBy As Global.System.Data.DataColumn
        
        Private columnEnteredDate As Global.System.Data.DataColumn
        
        Private columnEditedBy As Global.System.Data.DataColumn
        
        Private columnEditedDate As Global.System.Data.DataColumn
        
        Private columnCDL As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnPassportExpire As Global.System.Data.DataColumn
        
        Private columnTWIC As Global.System.Data.DataColumn
        
        Private columnTWICExpiration As Global.System.Data.DataColumn
        
        Private columnH As Global.System.Data.DataColumn
        
        Private columnT As Global.System.Data.DataColumn
        
        Private columnN As Global.System.Data.DataColumn
        
        Private columnX As Global.System.Data.DataColumn
        
        Private columnP As Global.System.Data.DataColumn
        
        Private _columnS As Global.System.Data.DataColumn
        
        Private columnRestrictions As Global.System.Data.DataColumn
        
        Private columnHazmatTrainingExpiration As Global.System.Data.DataColumn
        
        Private columnDocApplication As Global.System.Data.DataColumn
        
        Private columnDocEntryLevelTraining As Global.System.Data.DataColumn
        
        Private columnDocPrevEmployerRequest As Global.System.Data.DataColumn
        
        Private columnDocPreEmployDrugTestResults As Global.System.Data.DataColumn
        
        Private columnDocCCF As Global.System.Data.DataColumn
        
        Private columnDocComplianceWCDLRequirements As Global.System.Data.DataColumn
        
        Private columnDocDAPolicyReceipt As Global.System.Data.DataColumn
        
        Private columnDocDAPrevDisclosure As Global.System.Data.DataColumn
        
        Private columnDocStatementOnDutyHours As Global.System.Data.DataColumn
        
        Private columnDocCOV As Global.System.Data.DataColumn
        
        Private columnDocMVR As Global.System.Data.DataColumn
        
        Private columnDocCopyOfDL As Global.System.Data.DataColumn
        
        Private columnDocMedCard As Global.System.Data.DataColumn
        
        Private columnDocAnnualMVR As Global.System.Data.DataColumn
        
        Private columnDOCRoadTest As Global.System.Data.DataColumn
        
        Private columnHOSRequired As Global.System.Data.DataColumn
        
        Private columnLogRequired As Global.System.Data.DataColumn
        
        Private columnIntraInter As Global.System.Data.DataColumn
        
        Private columnMCMVRExpire As Global.System.Data.DataColumn
        
        Private columnDocNRCME As Global.System.Data.DataColumn
        
        Private columnApplicantOnly As Global.System.Data.DataColumn
        
        Private columnCDLSuspended As Global.System.Data.DataColumn
        
        Private columnOtherDateEnabled As Global.System.Data.DataColumn
        
        Private columnOtherDateDesc As Global.System.Data.DataColumn
        
        Private columnOtherDate As Global.System.Data.DataColumn
        
        Private columnCDLExperience As Global.System.Data.DataColumn
        
        Private columnUnregulated As Global.System.Data.DataColumn
        
        Private columnDocMVRReleaseForm As Global.System.Data.DataColumn
        
        Private columnWithin100AirMiles As Global.System.Data.DataColumn
        
        Private columnDocCellPhonePolicy As Global.System.Data.DataColumn
        
        Private columnDocHOSPolicy As Global.System.Data.DataColumn
        
        Private columnDAOnly As Global.System.Data.DataColumn
        
        Private columnPreQual As Global.System.Data.DataColumn
        
        Private columnDPQRequestMade As Global.System.Data.DataColumn
        
        Private columnDPQMVRCompleted As Global.System.Data.DataColumn
        
        Private columnDPQMVRCompletedDate As Global.System.Data.DataColumn
        
        Private columnDPQMVRCompletedBy As Global.System.Data.DataColumn
        
        Private columnDPQPSPCompleted As Global.System.Data.DataColumn
        
        Private columnDPQPSPCompletedDate As Global.System.Data.DataColumn
        
        Private columnDPQPSPCompletedBy As Global.System.Data.DataColumn
        
        Private columnDPQCriminalBackgroundCheckCompleted As Global.System.Data.DataColumn
        
        Private columnDPQCriminalBackgroundCheckCompletedDate As Global.System.Data.DataColumn
        
        Private columnDPQCriminalBackgroundCheckCompletedBy As Global.System.Data.DataColumn
        
        Private columnDPQDrugTestResultsReceived As Global.System.Data.DataColumn
        
        Private columnDPQDrugTestResultsReceivedDate As Global.System.Data.DataColumn
        
        Private columnDPQDrugTestResultsReceivedBy As Global.System.Data.DataColumn
        
        Private columnDPQInitialReviewSent As Global.System.Data.DataColumn
        
        Private columnDPQInitialReviewSentDate As Global.System.Data.DataColumn
        
        Private columnDPQInitialReviewSentBy As Global.System.Data.DataColumn
        
        Private columnDPQShareFile As Global.System.Data.DataColumn
        
        Private columnDPQShareFileDate As Global.System.Data.DataColumn
        
        Private columnDPQShareFileBy As Global.System.Data.DataColumn
        
        Private columnDPQSPH1 As Global.System.Data.DataColumn
        
        Private columnDPQSPHDate1 As Global.System.Data.DataColumn
        
        Private columnDPQSPHBy1 As Global.System.Data.DataColumn
        
        Private columnDPQSPH2 As Global.System.Data.DataColumn
        
        Private columnDPQSPHDate2 As Global.System.Data.DataColumn
        
        Private columnDPQSPHBy2 As Global.System.Data.DataColumn
        
        Private columnDPQSPH3 As Global.System.Data.DataColumn
        
        Private columnDPQSPHDate3 As Global.System.Data.DataColumn
        
        Private columnDPQSPHBy3 As Global.System.Data.DataColumn
        
        Private columnDPQComplete As Global.System.Data.DataColumn
        
        Private columnDPQCompleteDate As Global.System.Data.DataColumn
        
        Private columnDPQCompleteBy As Global.System.Data.DataColumn
        
        Private columnDPQNotHired As Global.System.Data.DataColumn
        
        Private columnDPQHired As Global.System.Data.DataColumn
        
        Private columnDPQHireDate As Global.System.Data.DataColumn
        
        Private columnWebAppId As Global.System.Data.DataColumn
        
        Private columnSSNCrypt As Global.System.Data.DataColumn
        
        Private columnDLNumberCrypt As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DriverDetailReportDataTableRowChanging As DriverDetailReportDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DriverDetailReportDataTableRowChanged As DriverDetailReportDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DriverDetailReportDataTableRowDeleting As DriverDetailReportDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DriverDetailReportDataTableRowDeleted As DriverDetailReportDataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDriverDetailReportDataTableRow(ByVal row As DriverDetailReportDataTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDriverDetailReportDataTableRow(ByVal Name As String, ByVal ContractID As Long, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Phone1 As String, ByVal Phone2 As String, ByVal Phone3 As String, ByVal Email As String, ByVal DOB As Date, ByVal SSN As String, ByVal PassportNo As String, ByVal PassportExpiration As Date, ByVal DLNumber As String, ByVal DLState As String, ByVal DLClass As String, ByVal DLExpire As Date, ByVal MCExpire As Date, ByVal MVRExpire As Date, ByVal COVExpire As Date, ByVal PreEmp As Boolean, ByVal HireDate As Date, ByVal Terminated As Boolean, ByVal TermDate As Date, ByVal TerminatedReason As String, ByVal Suspended As Boolean, ByVal Notes As String, ByVal ImageBlob() As Byte, ByVal EnteredBy As String, ByVal EnteredDate As Date, ByVal EditedBy As String, ByVal EditedDate As Date, ByVal CDL As Boolean, ByVal Location As String, ByVal PassportExpire As Boolean, ByVal TWIC As Boolean, ByVal TWICExpiration As Date, ByVal H As Boolean, ByVal T As Boolean, ByVal N As Boolean, ByVal X As Boolean, ByVal P As Boolean, ByVal S As Boolean, ByVal Restrictions As String, ByVal HazmatTrainingExpiration As Date, ByVal DocApplication As Boolean, ByVal DocEntryLevelTraining As Boolean, ByVal DocPrevEmployerRequest As Boolean, ByVal DocPreEmployDrugTestResults As Boolean, ByVal DocCCF As Boolean, ByVal DocComplianceWCDLRequirements As Boolean, ByVal DocDAPolicyReceipt As Boolean, ByVal DocDAPrevDisclosure As Boolean, ByVal DocStatementOnDutyHours As Boolean, ByVal DocCOV As Boolean, ByVal DocMVR As Boolean, ByVal DocCopyOfDL As Boolean, ByVal DocMedCard As Boolean, ByVal DocAnnualMVR As Boolean, ByVal DOCRoadTest As Boolean, ByVal HOSRequired As Boolean, ByVal LogRequired As Boolean, ByVal IntraInter As String, ByVal MCMVRExpire As Date, ByVal DocNRCME As Boolean, ByVal ApplicantOnly As Boolean, ByVal CDLSuspended As Boolean, ByVal OtherDateEnabled As Boolean, ByVal OtherDateDesc As String, ByVal OtherDate As Date, ByVal CDLExperience As Double, ByVal Unregulated As Boolean, ByVal DocMVRReleaseForm As Boolean, ByVal Within100AirMiles As Boolean, ByVal DocCellPhonePolicy As Boolean, ByVal DocHOSPolicy As Boolean, ByVal DAOnly As Boolean, ByVal PreQual As Boolean, ByVal DPQRequestMade As Date, ByVal DPQMVRCompleted As Boolean, ByVal DPQMVRCompletedDate As Date, ByVal DPQMVRCompletedBy As String, ByVal DPQPSPCompleted As Boolean, ByVal DPQPSPCompletedDate As Date, ByVal DPQPSPCompletedBy As String, ByVal DPQCriminalBackgroundCheckCompleted As Boolean, ByVal DPQCriminalBackgroundCheckCompletedDate As Date, ByVal DPQCriminalBackgroundCheckCompletedBy As String, ByVal DPQDrugTestResultsReceived As Boolean, ByVal DPQDrugTestResultsReceivedDate As Date, ByVal DPQDrugTestResultsReceivedBy As String, ByVal DPQInitialReviewSent As Boolean, ByVal DPQInitialReviewSentDate As Date, ByVal DPQInitialReviewSentBy As String, ByVal DPQShareFile As Boolean, ByVal DPQShareFileDate As Date, ByVal DPQShareFileBy As String, ByVal DPQSPH1 As Boolean, ByVal DPQSPHDate1 As Date, ByVal DPQSPHBy1 As String, ByVal DPQSPH2 As Boolean, ByVal DPQSPHDate2 As Date, ByVal DPQSPHBy2 As String, ByVal DPQSPH3 As Boolean, ByVal DPQSPHDate3 As Date, ByVal DPQSPHBy3 As String, ByVal DPQComplete As Boolean, ByVal DPQCompleteDate As Date, ByVal DPQCompleteBy As String, ByVal DPQNotHired As Boolean, ByVal DPQHired As Boolean, ByVal DPQHireDate As Date, ByVal WebAppId As Long, ByVal SSNCrypt As String, ByVal DLNumberCrypt As String) As DriverDetailReportDataTableRow
            Dim rowDriverDetailReportDataTableRow As DriverDetailReportDataTableRow = CType(Me.NewRow,DriverDetailReportDataTableRow)
            Dim columnValuesArray() As Object = New Object() {Name, Nothing, ContractID, FirstName, MiddleName, LastName, Suffix, Address1, Address2, City, State, Zip, Phone1, Phone2, Phone3, Email, DOB, SSN, PassportNo, PassportExpiration, DLNumber, DLState, DLClass, DLExpire, MCExpire, MVRExpire, COVExpire, PreEmp, HireDate, Terminated, TermDate, TerminatedReason, Suspended, Notes, ImageBlob, EnteredBy, EnteredDate, EditedBy, EditedDate, CDL, Location, PassportExpire, TWIC, TWICExpiration, H, T, N, X, P, S, Restrictions, HazmatTrainingExpiration, DocApplication, DocEntryLevelTraining, DocPrevEmployerRequest, DocPreEmployDrugTestResults, DocCCF, DocComplianceWCDLRequirements, DocDAPolicyReceipt, DocDAPrevDisclosure, DocStatementOnDutyHours, DocCOV, DocMVR, DocCopyOfDL, DocMedCard, DocAnnualMVR, DOCRoadTest, HOSRequired, LogRequired, IntraInter, MCMVRExpire, DocNRCME, ApplicantOnly, CDLSuspended, OtherDateEnabled, OtherDateDesc, OtherDate, CDLExperience, Unregulated, DocMVRReleaseForm, Within100AirMiles, DocCellPhonePolicy, DocHOSPolicy, DAOnly, PreQual, DPQRequestMade, DPQMVRCompleted, DPQMVRCompletedDate, DPQMVRCompletedBy, DPQPSPCompleted, DPQPSPCompletedDate, DPQPSPCompletedBy, DPQCriminalBackgroundCheckCompleted, DPQCriminalBackgroundCheckCompletedDate, DPQCriminalBackgroundCheckCompletedBy, DPQDrugTestResultsReceived, DPQDrugTestResultsReceivedDate, DPQDrugTestResultsReceivedBy, DPQInitialReviewSent, DPQInitialReviewSentDate, DPQInitialReviewSentBy, DPQShareFile, DPQShareFileDate, DPQShareFileBy, DPQSPH1, DPQSPHDate1, DPQSPHBy1, DPQSPH2, DPQSPHDate2, DPQSPHBy2, DPQSPH3, DPQSPHDate3, DPQSPHBy3, DPQComplete, DPQCompleteDate, DPQCompleteBy, DPQNotHired, DPQHired, DPQHireDate, WebAppId, SSNCrypt, DLNumberCrypt}
            rowDriverDetailReportDataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDriverDetailReportDataTableRow)
            Return rowDriverDetailReportDataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Long) As DriverDetailReportDataTableRow
            Return CType(Me.Rows.Find(New Object() {ID}),DriverDetailReportDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DriverDetailReportDataTableDataTable = CType(MyBase.Clone,DriverDetailReportDataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DriverDetailReportDataTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnID = MyBase.Columns("ID")
            Me.columnContractID = MyBase.Columns("ContractID")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleName = MyBase.Columns("MiddleName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnPhone1 = MyBase.Columns("Phone1")
            Me.columnPhone2 = MyBase.Columns("Phone2")
            Me.columnPhone3 = MyBase.Columns("Phone3")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnSSN = MyBase.Columns("SSN")
            Me.columnPassportNo = MyBase.Columns("PassportNo")
            Me.columnPassportExpiration = MyBase.Columns("PassportExpiration")
            Me.columnDLNumber = MyBase.Columns("DLNumber")
            Me.columnDLState = MyBase.Columns("DLState")
            Me.columnDLClass = MyBase.Columns("DLClass")
            Me.columnDLExpire = MyBase.Columns("DLExpire")
            Me.columnMCExpire = MyBase.Columns("MCExpire")
            Me.columnMVRExpire = MyBase.Columns("MVRExpire")
            Me.columnCOVExpire = MyBase.Columns("COVExpire")
            Me.columnPreEmp = MyBase.Columns("PreEmp")
            Me.columnHireDate = MyBase.Columns("HireDate")
            Me.columnTerminated = MyBase.Columns("Terminated")
            Me.columnTermDate = MyBase.Columns("TermDate")
            Me.columnTerminatedReason = MyBase.Columns("TerminatedReason")
            Me.columnSuspended = MyBase.Columns("Suspended")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnImageBlob = MyBase.Columns("ImageBlob")
            Me.columnEnteredBy = MyBase.Columns("EnteredBy")
            Me.columnEnteredDate = MyBase.Columns("EnteredDate")
            Me.columnEditedBy = MyBase.Columns("EditedBy")
            Me.columnEditedDate = MyBase.Columns("EditedDate")
            Me.columnCDL = MyBase.Columns("CDL")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnPassportExpire = MyBase.Columns("PassportExpire")
            Me.columnTWIC = MyBase.Columns("TWIC")
            Me.columnTWICExpiration = MyBase.Columns("TWICExpiration")
            Me.columnH = MyBase.Columns("H")
            Me.columnT = MyBase.Columns("T")
            Me.columnN = MyBase.Columns("N")
            Me.columnX = MyBase.Columns("X")
            Me.columnP = MyBase.Columns("P")
            Me._columnS = MyBase.Columns("S")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnHazmatTrainingExpiration = MyBase.Columns("HazmatTrainingExpiration")
            Me.columnDocApplication = MyBase.Columns("DocApplication")
            Me.columnDocEntryLevelTraining = MyBase.Columns("DocEntryLevelTraining")
            Me.columnDocPrevEmployerRequest = MyBase.Columns("DocPrevEmployerRequest")
            Me.columnDocPreEmployDrugTestResults = MyBase.Columns("DocPreEmployDrugTestResults")
            Me.columnDocCCF = MyBase.Columns("DocCCF")
            Me.columnDocComplianceWCDLRequirements = MyBase.Columns("DocComplianceWCDLRequirements")
            Me.columnDocDAPolicyReceipt = MyBase.Columns("DocDAPolicyReceipt")
            Me.columnDocDAPrevDisclosure = MyBase.Columns("DocDAPrevDisclosure")
            Me.columnDocStatementOnDutyHours = MyBase.Columns("DocStatementOnDutyHours")
            Me.columnDocCOV = MyBase.Columns("DocCOV")
            Me.columnDocMVR = MyBase.Columns("DocMVR")
            Me.columnDocCopyOfDL = MyBase.Columns("DocCopyOfDL")
            Me.columnDocMedCard = MyBase.Columns("DocMedCard")
            Me.columnDocAnnualMVR = MyBase.Columns("DocAnnualMVR")
            Me.columnDOCRoadTest = MyBase.Columns("DOCRoadTest")
            Me.columnHOSRequired = MyBase.Columns("HOSRequired")
            Me.columnLogRequired = MyBase.Columns("LogRequired")
            Me.columnIntraInter = MyBase.Columns("IntraInter")
            Me.columnMCMVRExpire = MyBase.Columns("MCMVRExpire")
            Me.columnDocNRCME = MyBase.Columns("DocNRCME")
            Me.columnApplicantOnly = MyBase.Columns("ApplicantOnly")
            Me.columnCDLSuspended = MyBase.Columns("CDLSuspended")
            Me.columnOtherDateEnabled = MyBase.Columns("OtherDateEnabled")
            Me.columnOtherDateDesc = MyBase.Columns("OtherDateDesc")
            Me.columnOtherDate = MyBase.Columns("OtherDate")
            Me.columnCDLExperience = MyBase.Columns("CDLExperience")
            Me.columnUnregulated = MyBase.Columns("Unregulated")
            Me.columnDocMVRReleaseForm = MyBase.Columns("DocMVRReleaseForm")
            Me.columnWithin100AirMiles = MyBase.Columns("Within100AirMiles")
            Me.columnDocCellPhonePolicy = MyBase.Columns("DocCellPhonePolicy")
            Me.columnDocHOSPolicy = MyBase.Columns("DocHOSPolicy")
            Me.columnDAOnly = MyBase.Columns("DAOnly")
            Me.columnPreQual = MyBase.Columns("PreQual")
            Me.columnDPQRequestMade = MyBase.Columns("DPQRequestMade")
            Me.columnDPQMVRCompleted = MyBase.Columns("DPQMVRCompleted")
            Me.columnDPQMVRCompletedDate = MyBase.Columns("DPQMVRCompletedDate")
            Me.columnDPQMVRCompletedBy = MyBase.Columns("DPQMVRCompletedBy")
            Me.columnDPQPSPCompleted = MyBase.Columns("DPQPSPCompleted")
            Me.columnDPQPSPCompletedDate = MyBase.Columns("DPQPSPCompletedDate")
            Me.columnDPQPSPCompletedBy = MyBase.Columns("DPQPSPCompletedBy")
            Me.columnDPQCriminalBackgroundCheckCompleted = MyBase.Columns("DPQCriminalBackgroundCheckCompleted")
            Me.columnDPQCriminalBackgroundCheckCompletedDate = MyBase.Columns("DPQCriminalBackgroundCheckCompletedDate")
            Me.columnDPQCriminalBackgroundCheckCompletedBy = MyBase.Columns("DPQCriminalBackgroundCheckCompletedBy")
            Me.columnDPQDrugTestResultsReceived = MyBase.Columns("DPQDrugTestResultsReceived")
            Me.columnDPQDrugTestResultsReceivedDate = MyBase.Columns("DPQDrugTestResultsReceivedDate")
            Me.columnDPQDrugTestResultsReceivedBy = MyBase.Columns("DPQDrugTestResultsReceivedBy")
            Me.columnDPQInitialReviewSent = MyBase.Columns("DPQInitialReviewSent")
            Me.columnDPQInitialReviewSentDate = MyBase.Columns("DPQInitialReviewSentDate")
            Me.columnDPQInitialReviewSentBy = MyBase.Columns("DPQInitialReviewSentBy")
            Me.columnDPQShareFile = MyBase.Columns("DPQShareFile")
            Me.columnDPQShareFileDate = MyBase.Columns("DPQShareFileDate")
            Me.columnDPQShareFileBy = MyBase.Columns("DPQShareFileBy")
            Me.columnDPQSPH1 = MyBase.Columns("DPQSPH1")
            Me.columnDPQSPHDate1 = MyBase.Columns("DPQSPHDate1")
            Me.columnDPQSPHBy1 = MyBase.Columns("DPQSPHBy1")
            Me.columnDPQSPH2 = MyBase.Columns("DPQSPH2")
            Me.columnDPQSPHDate2 = MyBase.Columns("DPQSPHDate2")
            Me.columnDPQSPHBy2 = MyBase.Columns("DPQSPHBy2")
            Me.columnDPQSPH3 = MyBase.Columns("DPQSPH3")
            Me.columnDPQSPHDate3 = MyBase.Columns("DPQSPHDate3")
            Me.columnDPQSPHBy3 = MyBase.Columns("DPQSPHBy3")
            Me.columnDPQComplete = MyBase.Columns("DPQComplete")
            Me.columnDPQCompleteDate = MyBase.Columns("DPQCompleteDate")
            Me.columnDPQCompleteBy = MyBase.Columns("DPQCompleteBy")
            Me.columnDPQNotHired = MyBase.Columns("DPQNotHired")
            Me.columnDPQHired = MyBase.Columns("DPQHired")
            Me.columnDPQHireDate = MyBase.Columns("DPQHireDate")
            Me.columnWebAppId = MyBase.Columns("WebAppId")
            Me.columnSSNCrypt = MyBase.Columns("SSNCrypt")
            Me.columnDLNumberCrypt = MyBase.Columns("DLNumberCrypt")
        End Sub
        
    End Class
    
End Class
