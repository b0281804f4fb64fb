' Imports a carrier profile XML file chosen on the form into the database for one contract. The
' button handler first checks that a contract, an ISS score and a file name are filled in.
' ProcessFMCSAXML then loads the document and walks three sections in order: safety score run
' dates, inspections and crashes. It keeps only records dated on or after the chosen start date.
' Safety score rows are written here by SaveSSData, with run dates parsed by GetDate, while
' inspection and crash rows are handed to FMCSAAutoProcess. Any exception stops the import at that
' point and is shown in a message box; rows saved before it are not undone here.
Imports System.Xml
Imports EASendMail
Partial Public Class FMCSAProcessor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path ends in one message box: a warning when any of the three inputs is empty, the
    ''' exception text when the import throws, or the string ProcessFMCSAXML returns. The contract
    ''' ID comes from the selected ListItem's Value. Only the date part of the start picker is used,
    ''' so records from that whole day pass the filters.
    ''' </summary>
    Private Sub btnProcessXML_Click(sender As Object, e As EventArgs) Handles btnProcessXML.Click
        Dim strresults As String = ""
        If cmbContract.Text <> "" And txtISSScore.Text <> "" And txtFileNameXML.Text <> "" Then
            Try
                ' Exceptions from all three import stages surface here, including the one
                ' SaveSSData rethrows after logging. A failure midway therefore ends the run
                ' without reaching the success message.
                strresults = ProcessFMCSAXML(CType(cmbContract.SelectedItem, ListItem).Value, dtStartDate.Value.Date, chkDisableEmail.Checked)
            Catch ex As Exception
                MsgBox("Process Failed: " & ex.Message, MsgBoxStyle.OkOnly, "Process Failed")
                Exit Sub
            End Try
            MsgBox("Process Complete: " & strresults, MsgBoxStyle.OkOnly, "Process Complete")
            Exit Sub
        Else
            MsgBox("You must select a File, Contract, and ISS Score before processing.", MsgBoxStyle.OkOnly, "Cannot Process")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Uses the form's ISS score text as the eighth score of every safety score row. Each field is
    ''' read with SelectSingleNode(...).InnerText directly, so an expected element that is absent
    ''' makes SelectSingleNode return Nothing, the InnerText access throws, and the import stops.
    ''' Returns "Success" whenever it runs to the end; failures arrive only as exceptions.
    ''' </summary>
    Private Function ProcessFMCSAXML(ByVal ContractID As Long, ByVal mStartDate As Date, ByVal DisableEmail As Boolean) As String
        Dim oDoc As New XmlDocument()
        Dim oNodeList As XmlNodeList
        Dim mBasicNodeList As XmlNodeList
        Dim mMCT As String = ""
        Dim mCapMCT As String = ""
        Dim mFCT As String = ""
        Dim mDriverFit As String = ""
        Dim mVeh As String = ""
        Dim mHM As String = ""
        Dim mCargo As String = ""
        Dim mOOSCarrier As String = ""
        Dim mOOSDriver As String = ""
        Dim mOOShm As String = ""
        Dim mDate As Date
        Dim mDOT As String = ""
        Dim mInspLevel As String = ""
        Dim mInspTime As String = ""
        Dim mInspState As String = ""
        Dim mReport As String = ""
        Dim mCounty As String = ""
        Dim mCity As String = ""
        Dim mHazMat As String = ""
        Dim mTotViol As String = ""
        Dim mTotalOOS As String = ""
        Dim mFirstName As String = ""
        Dim mMI As String = ""
        Dim mLastName As String = ""
        Dim mDriverLic As String = ""
        Dim mDriverState As String = ""
        Dim mDriverDOB As String = ""
        ' Six unit slots (indexes 0 to 5) are filled per inspection. The five arrays are passed
        ' positionally to SaveInspData, so slot n holds the fields of unit n+1 in each of them.
        Dim mCoNumber(6) As String
        Dim mEquipment(6) As String
        Dim mVehState(6) As String
        Dim mVIN(6) As String
        Dim mViolNumber(6) As String
        ' Violation buffers are reused for every inspection. They are cleared before each one, and
        ' mICount carries the number of filled entries along with them.
        Dim mViolUnit(50) As String
        Dim mViolCat(50) As String
        Dim mViolOOS(50) As String
        Dim mAccident(50) As String
        Dim mICount As Short = 0
        Dim mInsepctionID As String
        Dim mCrashID As String
        Dim mCrashDate As Date
        Dim mCrashTime As String
        Dim mCrashState As String
        Dim mCrashCity As String
        Dim mCrashCounty As String
        Dim mCrashLocation As String
        Dim mCrashReport As String
        Dim mInj As String
        Dim mFat As String
        Dim mHaz As String
        Dim mSeq(4) As String
        Dim mHaz2 As String
        Dim mDrvFirstName As String
        Dim mDrvMI As String
        Dim mDrvLastName As String
        Dim mDrvLicense As String
        Dim mDrvState As String
        Dim mDrvDOB As String
        Dim mVehLic As String
        Dim mVehState2 As String
        Dim mFirstInspection As Date = CDate("1/1/2022")
        Dim mFirstCrash As Date = CDate("1/1/2022")
        Dim mFirstSafetyScore As Date = CDate("1/1/2022")

        ' All three cut-offs take the user's start date, replacing their initial values. A record
        ' dated exactly on that day is included because every comparison uses >=.
        mFirstInspection = mStartDate
        mFirstCrash = mStartDate
        mFirstSafetyScore = mStartDate

        Dim mSSImpact As String = txtISSScore.Text
        ' Load reads the file at the path in the text box. A missing file or malformed XML throws
        ' here, before anything is saved.
        oDoc.Load(txtFileNameXML.Text)

        ''** Get Safety Score data
        'Get Out of Service
        mOOSCarrier = ""
        mOOSDriver = ""
        mOOSHM = ""
        ' Out-of-service percentages come from the first summary node only and are reused for
        ' every safety score row saved below. When the summary is absent they stay empty strings.
        oNodeList = oDoc.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/G_RPT_REG_CP_INSP_VIOL_SUM")
        If oNodeList.Count > 0 Then
            mOOSDriver = oNodeList.Item(0).SelectSingleNode("CS_DRIVER_OOS_PRC_TOTAL").InnerText
            mOOSCarrier = oNodeList.Item(0).SelectSingleNode("CS_VEHICLE_OOS_PRC_TOTAL").InnerText
            mOOSHM = oNodeList.Item(0).SelectSingleNode("CS_HM_OOS_PRC_TOTAL").InnerText
        End If

        Dim mBasicsDate As Date
        oNodeList = oDoc.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/LIST_G_RPT_REG_CP_BASICS/G_RPT_REG_CP_BASICS/LIST_G_BASICS_RUNDATE/G_BASICS_RUNDATE")
        mBasicsDate = DateAdd(DateInterval.Year, -20, Now.Date)

        ' Each run date node yields at most one SafetyScore row. Its text goes through GetDate
        ' before the comparison with the start date.
        For Each oBasicsDate As Xml.XmlNode In oNodeList
            mBasicsDate = GetDate(oBasicsDate.SelectSingleNode("BASICS_RUNDATE").InnerText)
            If mBasicsDate >= mFirstSafetyScore Then
                ' Scores are reset for each run date, so a code missing from this run date is
                ' saved as an empty string instead of the previous run date's percentile.
                mMCT = ""
                mCapMCT = ""
                mFCT = ""
                mVeh = ""
                mHM = ""
                mCargo = ""
                mDriverFit = ""
                mDOT = ""
                mBasicNodeList = oBasicsDate.SelectSingleNode("LIST_G_BASICS_CODE").ChildNodes
                ' Each child's BASICS_CODE selects which variable receives its percentile.
                ' Unlisted codes are ignored, and if a code repeats, the last child wins.
                ' SaveSSData receives Score1 to Score12 in this order: UNSAFE_DRIVING,
                ' FATIGUED_DRIVING, DRIVER_FITNESS, DRUG_ALCOHOL, VEHICLE_MAINT, CARGO_RELATED,
                ' CRASH_INDICATOR, the ISS score, the vehicle, driver and HM out-of-service
                ' percentages, then INSURANCE.
                For Each oBasic As Xml.XmlNode In mBasicNodeList
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "UNSAFE_DRIVING" Then mMCT = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "FATIGUED_DRIVING" Then mFCT = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "DRIVER_FITNESS" Then mDriverFit = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "DRUG_ALCOHOL" Then mHM = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "VEHICLE_MAINT" Then mVeh = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "CARGO_RELATED" Then mCargo = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "CRASH_INDICATOR" Then mCapMCT = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                    If oBasic.SelectSingleNode("BASICS_CODE").InnerText = "INSURANCE" Then mDOT = oBasic.SelectSingleNode("BASICS_PERCENTILE").InnerText
                Next
                SaveSSData(ContractID, mBasicsDate, mMCT, mFCT, mDriverFit, mHM, mVeh, mCargo, mCapMCT, mSSImpact, mOOSCarrier, mOOSDriver, mOOSHM, mDOT, DisableEmail)
            End If  ' mBasic date >= mFirstSafety
        Next
        ''** Get Inspection data
        oNodeList = oDoc.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/G_RPT_REG_CP_INSP/G_RPT_REG_CP_INSP_ID")
        For Each oINSP As Xml.XmlNode In oNodeList
            ' INSP_DATE text becomes a Date through Visual Basic's implicit string conversion,
            ' which follows the current culture. Run dates instead go through GetDate.
            mDate = oINSP.SelectSingleNode("INSP_DATE").InnerText
            If CDate(mDate) >= mFirstInspection Then
                mInsepctionID = oINSP.SelectSingleNode("INSPECTION_ID").InnerText
                mInspLevel = oINSP.SelectSingleNode("INSP_LEVEL_CODE").InnerText
                mInspTime = oINSP.SelectSingleNode("INSP_TIME").InnerText
                mInspState = oINSP.SelectSingleNode("REPORT_STATE").InnerText
                mReport = oINSP.SelectSingleNode("REPORT_NUMBER1").InnerText
                mCounty = oINSP.SelectSingleNode("COUNTY_NAME1").InnerText
                mCity = oINSP.SelectSingleNode("LOCATION1").InnerText
                mHazMat = oINSP.SelectSingleNode("HM").InnerText
                mTotViol = oINSP.SelectSingleNode("TOTAL_VIOL").InnerText
                mTotalOOS = oINSP.SelectSingleNode("TOTAL_OOS").InnerText
                mFirstName = oINSP.SelectSingleNode("DRIVER_FIRST_NAME1").InnerText
                mMI = oINSP.SelectSingleNode("DRIVER_MI1").InnerText
                mLastName = oINSP.SelectSingleNode("DRIVER_LAST_NAME").InnerText
                mDriverLic = oINSP.SelectSingleNode("DRIVER_LICENSE").InnerText
                mDriverState = oINSP.SelectSingleNode("DRIVER_LICENSE_STATE").InnerText
                mDriverDOB = oINSP.SelectSingleNode("DRIVER_DOB").InnerText
                mEquipment(0) = oINSP.SelectSingleNode("UNIT_NUMBER1").InnerText
                mCoNumber(0) = oINSP.SelectSingleNode("UNIT_TYPE1").InnerText
                mVehState(0) = oINSP.SelectSingleNode("VEH_ST_LICENSE1").InnerText
                mVIN(0) = oINSP.SelectSingleNode("UNIT_VIN1").InnerText
                mViolNumber(0) = oINSP.SelectSingleNode("COMPANY_NUMBER1").InnerText

                mEquipment(1) = oINSP.SelectSingleNode("UNIT_NUMBER2").InnerText
                mCoNumber(1) = oINSP.SelectSingleNode("UNIT_TYPE2").InnerText
                mVehState(1) = oINSP.SelectSingleNode("VEH_ST_LICENSE2").InnerText
                mVIN(1) = oINSP.SelectSingleNode("UNIT_VIN2").InnerText
                mViolNumber(1) = oINSP.SelectSingleNode("COMPANY_NUMBER2").InnerText

                mEquipment(2) = oINSP.SelectSingleNode("UNIT_NUMBER3").InnerText
                mCoNumber(2) = oINSP.SelectSingleNode("UNIT_TYPE3").InnerText
                mVehState(2) = oINSP.SelectSingleNode("VEH_ST_LICENSE3").InnerText
                mVIN(2) = oINSP.SelectSingleNode("UNIT_VIN3").InnerText
                mViolNumber(2) = oINSP.SelectSingleNode("COMPANY_NUMBER3").InnerText

                mEquipment(3) = oINSP.SelectSingleNode("UNIT_NUMBER4").InnerText
                mCoNumber(3) = oINSP.SelectSingleNode("UNIT_TYPE4").InnerText
                mVehState(3) = oINSP.SelectSingleNode("VEH_ST_LICENSE4").InnerText
                mVIN(3) = oINSP.SelectSingleNode("UNIT_VIN4").InnerText
                mViolNumber(3) = oINSP.SelectSingleNode("COMPANY_NUMBER4").InnerText

                mEquipment(4) = oINSP.SelectSingleNode("UNIT_NUMBER5").InnerText
                mCoNumber(4) = oINSP.SelectSingleNode("UNIT_TYPE5").InnerText
                mVehState(4) = oINSP.SelectSingleNode("VEH_ST_LICENSE5").InnerText
                mVIN(4) = oINSP.SelectSingleNode("UNIT_VIN5").InnerText
                mViolNumber(4) = oINSP.SelectSingleNode("COMPANY_NUMBER5").InnerText

                mEquipment(5) = oINSP.SelectSingleNode("UNIT_NUMBER6").InnerText
                mCoNumber(5) = oINSP.SelectSingleNode("UNIT_TYPE6").InnerText
                mVehState(5) = oINSP.SelectSingleNode("VEH_ST_LICENSE6").InnerText
                mVIN(5) = oINSP.SelectSingleNode("UNIT_VIN6").InnerText
                mViolNumber(5) = oINSP.SelectSingleNode("COMPANY_NUMBER6").InnerText

                'clear array
                For k = 0 To 49
                    ' Clearing all 50 used slots stops a short violation list from leaving the
                    ' previous inspection's entries in the arrays passed on.
                    mViolUnit(k) = ""
                    mViolCat(k) = ""
                    mViolOOS(k) = ""
                    mAccident(k) = ""
                Next
                mICount = 0
                mBasicNodeList = oINSP.SelectSingleNode("LIST_G_RPT_REG_CP_INSP_VIOL_DETAIL").ChildNodes
                ' Fills the buffers in document order. The loop stops after 49 entries, so mICount
                ' never exceeds 49 and any further violations of that inspection are not passed to
                ' SaveInspData.
                For Each oViol As Xml.XmlNode In mBasicNodeList
                    mViolUnit(mICount) = oViol.SelectSingleNode("VIOL_UNIT").InnerText
                    mViolCat(mICount) = oViol.SelectSingleNode("VIOL_CAT").InnerText
                    mViolOOS(mICount) = oViol.SelectSingleNode("VIOL_OOS").InnerText
                    mAccident(mICount) = oViol.SelectSingleNode("POST_CRASH_FLAG").InnerText
                    mICount += 1
                    If mICount >= 49 Then Exit For
                Next

                ' Called once per inspection in range, with mICount as the number of filled
                ' violation entries in each buffer.
                FMCSAAutoProcess.SaveInspData(ContractID, mInsepctionID, mInspLevel, mDate, mInspTime, mInspState, mReport, mCounty, mCity, mHazMat, mTotViol, mTotalOOS, mFirstName, mMI, mLastName, mDriverLic, mDriverState, mDriverDOB,
                     mEquipment, mCoNumber, mVehState, mVIN, mViolNumber, mViolUnit, mViolCat, mViolOOS, mAccident, mICount, DisableEmail)
            End If '  >= firstistaption

        Next

        ''** Get Crash data
        oNodeList = oDoc.DocumentElement.SelectNodes("/RPT_REG_CARRIER_PROFILE_XML/G_RPT_REG_CP_CRASH/G_RPT_REG_CP_CRASH_ID")
        For Each oCrash As Xml.XmlNode In oNodeList
            ' Crash dates use the same culture-dependent implicit conversion as inspection dates.
            ' Crashes before the start date are skipped without reading their other fields.
            mCrashDate = oCrash.SelectSingleNode("REPORT_DATE").InnerText
            If mCrashDate >= mFirstCrash Then
                mCrashID = oCrash.SelectSingleNode("RPT_REG_CP_CRASH_ID").InnerText
                mCrashTime = oCrash.SelectSingleNode("REPORT_TIME").InnerText
                mCrashState = oCrash.SelectSingleNode("STATE1").InnerText
                mCrashCity = oCrash.SelectSingleNode("CITY1").InnerText
                mCrashCounty = oCrash.SelectSingleNode("COUNTY").InnerText
                mCrashLocation = oCrash.SelectSingleNode("LOCATION").InnerText
                mCrashReport = oCrash.SelectSingleNode("REPORT_NUMBER").InnerText
                mInj = oCrash.SelectSingleNode("INJURIES1").InnerText
                mFat = oCrash.SelectSingleNode("FATALITIES1").InnerText
                mHaz = oCrash.SelectSingleNode("TOW_AWAY").InnerText
                ' The four sequence-of-events values fill indexes 0 to 3; index 4 stays Nothing
                ' while the whole array is passed on.
                mSeq(0) = oCrash.SelectSingleNode("SEQ_OF_EVENTS1").InnerText
                mSeq(1) = oCrash.SelectSingleNode("SEQ_OF_EVENTS2").InnerText
                mSeq(2) = oCrash.SelectSingleNode("SEQ_OF_EVENTS3").InnerText
                mSeq(3) = oCrash.SelectSingleNode("SEQ_OF_EVENTS4").InnerText
                mHaz2 = oCrash.SelectSingleNode("HAZMAT_FLAG").InnerText
                mDrvFirstName = oCrash.SelectSingleNode("DRIVER_FIRST_NAME").InnerText
                mDrvMI = oCrash.SelectSingleNode("DRIVER_MI").InnerText
                mDrvLastName = oCrash.SelectSingleNode("DRIVER_LAST_NAME").InnerText
                mDrvLicense = oCrash.SelectSingleNode("DRIVER_LIC_NUMBER").InnerText
                mDrvState = oCrash.SelectSingleNode("DRIVER_LIC_STATE").InnerText
                mDrvDOB = oCrash.SelectSingleNode("DRIVER_BDAY").InnerText
                mVehLic = oCrash.SelectSingleNode("VEH_LIC_NUMBER").InnerText
                mVehState2 = oCrash.SelectSingleNode("VEH_LIC_STATE").InnerText

                FMCSAAutoProcess.SaveCrashData(ContractID, mCrashID, mCrashDate, mCrashTime, mCrashState, mCrashCity, mCrashCounty, mCrashLocation, mCrashReport,
                                   mInj, mFat, mHaz, mSeq, mHaz2, mDrvFirstName, mDrvMI, mDrvLastName, mDrvLicense, mDrvState, mDrvDOB, mVehLic, mVehState2, DisableEmail)
            End If 'If mCrashDate >= mFirstCrash Then 
        Next

        Return "Success"
    End Function
    ''' <summary>
    ''' Parses dash-separated day-MON-yy text. For example, "17-AUG-05" splits into 17, AUG and 05,
    ''' giving day 17, month 8 and year 2005. Text without three dash parts is split on spaces
    ''' instead, and its third part is converted with CDate. When that also gives fewer than three
    ''' parts, today's date is returned.
    ''' </summary>
    Private Function GetDate(ByVal mDate As String) As Date
        Dim iMath As Short
        Dim iDay As Short
        Dim iYear As Short
        Dim mResults() As String
        GetDate = Now.Date
        mResults = mDate.Split("-"c)
        If mResults.Count < 3 Then
            mResults = mDate.Split(" "c)
            If mResults.Count >= 3 Then
                GetDate = CDate(mResults(2))
            End If
            Exit Function
        End If
        iDay = CShort(mResults(0))
        ' The year part is read as an offset from 2000 whenever it is zero or more, so 05 becomes
        ' 2005.
        iYear = CShort(mResults(2))
        If iYear >= 0 Then
            iYear = 2000 + iYear
        Else
            iYear = 1900 + iYear   'Y2K++
        End If

        ' Month abbreviations must be upper case and one of these twelve. Anything else leaves
        ' iMath at 0, and New Date then throws ArgumentOutOfRangeException, as it also does for a
        ' day outside the month.
        Select Case mResults(1)
            Case "JAN"
                iMath = 1
            Case "FEB"
                iMath = 2
            Case "MAR"
                iMath = 3
            Case "APR"
                iMath = 4
            Case "MAY"
                iMath = 5
            Case "JUN"
                iMath = 6
            Case "JUL"
                iMath = 7
            Case "AUG"
                iMath = 8
            Case "SEP"
                iMath = 9
            Case "OCT"
                iMath = 10
            Case "NOV"
                iMath = 11
            Case "DEC"
                iMath = 12
        End Select
        Return New Date(iYear, iMath, iDay)

    End Function
    ''' <summary>
    ''' Inserts one SafetyScore row for the contract and date unless one already exists. For a new
    ''' row it may send the notification email, then records issues through Logic.SafetyScore. Each
    ''' call opens and closes its own connection.
    ''' </summary>
    Private Sub SaveSSData(ByVal mContractID As String, _
        ByVal mdate As Date, _
        ByVal SS1 As String, _
        ByVal SS2 As String, _
        ByVal SS3 As String, _
        ByVal SS4 As String, _
        ByVal SS5 As String, _
        ByVal SS6 As String, _
        ByVal SS7 As String, _
        ByVal SS8 As String, _
        ByVal SS9 As String, _
        ByVal SS10 As String, _
        ByVal SS11 As String, _
        ByVal SS12 As String,
        ByVal DisableEmail As Boolean)
        Dim mCommand As New SqlClient.SqlCommand
        Dim mConnection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
        Dim mSQL As String
        Dim mSafetyScoreID As Long = 0
        Try
            ' The wait cursor stays up during the database work and is reset both on success and
            ' in the Catch.
            Cursor.Current = Cursors.WaitCursor: mConnection.Open() : mCommand.Connection = mConnection
            mSQL = "INSERT INTO SafetyScore (ContractID,ScoreDate,Score1,Score2,Score3,Score4,Score5,Score6,Score7,Score8,Score9,Score10,Score11,Score12,Notes,EnteredBy,EnteredDate,EditedBy,EditedDate)"
            mSQL &= " SELECT @ContractID,@ScoreDate,@Score1,@Score2,@Score3,@Score4,@Score5,@Score6,@Score7,@Score8,@Score9,@Score10,@Score11,@Score12,@Notes,@EnteredBy,GETDATE(),@EnteredBy,GETDATE() "
            ' The NOT EXISTS guard checks the contract itself and every child mapped under it in
            ' ServiceContractParentChildMap, comparing only the date part of ScoreDate.
            ' Re-importing the same file, or a parent's file after a child's, therefore inserts
            ' nothing for days already scored. scope_identity() is NULL when nothing was inserted,
            ' and ISNULL turns that into 0.
            mSQL &= " WHERE NOT EXISTS (SELECT * FROM SafetyScore WHERE ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId) AND CAST(ScoreDate AS DATE)=@ScoreDate);SELECT ISNULL(scope_identity(),0);"
            mCommand.CommandText = mSQL
            ' mContractID arrives as a string and is sent as a BigInt parameter, so a non-numeric
            ' value fails when the command runs.
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = mContractID
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@ScoreDate", SqlDbType.DateTime)).Value = mdate
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score1", SqlDbType.VarChar)).Value = SS1
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score2", SqlDbType.VarChar)).Value = SS2
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score3", SqlDbType.VarChar)).Value = SS3
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score4", SqlDbType.VarChar)).Value = SS4
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score5", SqlDbType.VarChar)).Value = SS5
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score6", SqlDbType.VarChar)).Value = SS6
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score7", SqlDbType.VarChar)).Value = SS7
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score8", SqlDbType.VarChar)).Value = SS8
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score9", SqlDbType.VarChar)).Value = SS9
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score10", SqlDbType.VarChar)).Value = SS10
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score11", SqlDbType.VarChar)).Value = SS11
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Score12", SqlDbType.VarChar)).Value = SS12
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@Notes", SqlDbType.VarChar)).Value = ""
            ' The SQL reuses @EnteredBy for EditedBy as well and stamps both date columns with
            ' GETDATE().
            mCommand.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA"
            mSafetyScoreID = JR.GetValue(mCommand.ExecuteScalar()) ' returns 0 if safety score already exists
            ' Only a newly inserted row triggers the email and issue creation, so a date already
            ' scored sends nothing. The email uses the still-open connection, before the row is
            ' loaded into Logic.SafetyScore.
            If mSafetyScoreID > 0 Then
                If Not DisableEmail Then SendEmailSS(mConnection, mSafetyScoreID, mContractID)
                Dim mSafetyScore As New Logic.SafetyScore(mSafetyScoreID)
                mSafetyScore.AddIssues(mSafetyScore.customer)
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Logs the failure with the contract ID and the full exception text, restores the
            ' cursor, then rethrows so the caller's message box reports it. Finally closes the
            ' connection on both paths.
            LogData(-1, "ERROR", "Error Save SS: " & mcontractid, ex.ToString, 0)
            Cursor.Current = Cursors.Default
            Throw
        Finally : mConnection.Close() : End Try
    End Sub

End Class
