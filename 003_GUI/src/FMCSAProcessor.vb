' Imports FMCSA roadside-inspection text exports into the RoadsideInspection table and writes one
' FMCSALog row for each accepted record. The browse buttons only configure and show file dialogs,
' and their FileOk handlers copy the chosen path into text boxes. The process handler reads its
' path from the text box, not from the dialog. It splits each line with SplitQuoted and keeps a
' row only if it has enough fields, a date in its fifth field, a contract resolved from its DOT
' number, a match to the chosen contract and a date after the start date. Each kept row either
' inserts a new inspection (then calls AddIssue on it) or updates the existing one. The import
' shares one open connection across its three prepared commands, while LogData opens a separate
' connection on every call.
Imports EASendMail
Imports Logic
Imports System.IO
Imports System.Collections.Generic
Imports System.Data.SqlClient
Partial Public Class FMCSAProcessor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens, uses and closes its own connection on each call, so it can run while the import's
    ''' connection is busy; the server stamps ProcessDate with GETDATE(). Failures are caught and
    ''' shown in a message box and are not rethrown, so a failed log write does not stop the
    ''' caller's loop.
    ''' </summary>
    Private Sub LogData(ContractID As String, mDOT As String, mProcess As String, mResult As String, mTime As Long)
        Dim objCommand As SqlCommand = New SqlCommand()
        Dim objConnection As SqlConnection = New SqlConnection(Database.ConnectionString)
        Try
            Cursor.Current = Cursors.WaitCursor
            objConnection.Open()
            objCommand.Connection = objConnection
            objCommand.CommandText = "INSERT INTO FMCSALog (ContractID,DOTNumber,Process,Result,ProcessDate,ExecutionTime) VALUES (@ContractID,@DOTNumber,@Process,@Result,GETDATE(),@ExecutionTime)"
            objCommand.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.VarChar)).Value = ContractID
            objCommand.Parameters.Add(New SqlClient.SqlParameter("@DOTNumber", SqlDbType.VarChar)).Value = mDOT
            objCommand.Parameters.Add(New SqlClient.SqlParameter("@Process", SqlDbType.VarChar)).Value = mProcess
            objCommand.Parameters.Add(New SqlClient.SqlParameter("@Result", SqlDbType.VarChar)).Value = mResult
            objCommand.Parameters.Add(New SqlClient.SqlParameter("@ExecutionTime", SqlDbType.VarChar)).Value = mTime
            objCommand.ExecuteNonQuery()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' Runs whether or not Open succeeded; closing a SqlConnection that never opened does
            ' nothing.
            objConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Splits one CSV line on commas that lie outside double quotes, so a,"b,c",d gives three
    ''' fields: a, "b,c" and d. Quote characters stay inside the fields, which is why every caller
    ''' trims each field and strips the quotes with Replace.
    ''' </summary>
    Private Function SplitQuoted(ByVal line As String) As String()
        Dim fields As New List(Of String)
        Dim inQuotes As Boolean = False
        Dim start As Integer = 0
        For i As Integer = 0 To line.Length - 1
            ' Each quote flips the state, so a doubled quote pair inside a field toggles twice and
            ' leaves the state as it was.
            If line(i) = """"c Then
                inQuotes = Not inQuotes
            ElseIf line(i) = ","c AndAlso Not inQuotes Then
                fields.Add(line.Substring(start, i - start))
                start = i + 1
            End If
        Next
        ' The text after the last separator is always added, so the result is never empty: an
        ' empty line gives one empty field, and "a," gives "a" and "".
        fields.Add(line.Substring(start))
        Return fields.ToArray()
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' The three browse handlers ignore the dialog's result; cancelling leaves the text box as it
    ''' was, because the path is copied only in the FileOk handlers.
    ''' </summary>
    Private Sub btnBrowseInsepctions_Click(sender As Object, e As EventArgs) Handles btnBrowseInsepctions.Click
        OpenFileDialogInsptections.Title = "Please Select Inspections txt File to Import"
        OpenFileDialogInsptections.Filter = "Text Files|*.txt;"
        OpenFileDialogInsptections.ShowDialog()
    End Sub

    Private Sub btnBrowseViolations_Click(sender As Object, e As EventArgs) Handles btnBrowseViolations.Click
        OpenFileDialogViolations.Title = "Please Select Violations txt File to Import"
        OpenFileDialogViolations.Filter = "Text Files|*.txt;"
        OpenFileDialogViolations.ShowDialog()
    End Sub

    Private Sub btnBrowseAccidents_Click(sender As Object, e As EventArgs) Handles btnBrowseAccidents.Click
        OpenFileDialogAccidents.Title = "Please Select Accidents txt File to Import"
        OpenFileDialogAccidents.Filter = "Text Files|*.txt;"
        OpenFileDialogAccidents.ShowDialog()
    End Sub


    ''' <summary>
    ''' FileOk fires only when the user confirms a file. The text box can also be typed into
    ''' directly, and the import reads whatever it holds.
    ''' </summary>
    Private Sub OpenFileDialogInsptections_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogInsptections.FileOk
        txtFileNameInspections.Text = OpenFileDialogInsptections.FileName.ToString
    End Sub

    Private Sub OpenFileDialogViolations_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogViolations.FileOk
        txtFileNameViolations.Text = OpenFileDialogViolations.FileName.ToString
    End Sub

    Private Sub OpenFileDialogAccidents_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogAccidents.FileOk
        txtFileNameAccidents.Text = OpenFileDialogAccidents.FileName.ToString
    End Sub

    ''' <summary>
    ''' Runs the whole inspections import synchronously on the UI thread. Three commands are
    ''' prepared once with placeholder parameters, then reused for every line with only the per-row
    ''' values changed by name. There is no transaction, so rows written before an error stay in the
    ''' database.
    ''' </summary>
    Private Sub btnProcessInspections_Click(sender As Object, e As EventArgs) Handles btnProcessInspections.Click
        Dim mProcessStartTime As DateTime = Now
        Dim objInspectionIssueAdd As SqlCommand = New SqlCommand()
        Dim objInspectionIssueValidate As SqlCommand = New SqlCommand()
        Dim objCommand As SqlCommand = New SqlCommand()
        Dim objConnection As SqlConnection = New SqlConnection(Database.ConnectionString)
        Dim strSQLInspectionIssueAdd As String
        Dim strSQLVehicleProbe As String
        Dim strSQLUpdate As String
        Dim RowCount As Long = 0 ' we are counting the number of rows in the text file
        Dim DriverCount As Long = 0 ' we are counting the number of inspections added/updated
        Dim aryLine As String
        Dim BulkMail As StreamReader = Nothing
        Dim BulkRec() As String
        Dim Message As String = "Success"
        Dim DOT As String = ""
        Dim ContractID As Long = 0
        Dim ReportNo As String = ""
        Dim FMCSAID As String = ""
        Dim InspectionDate As DateTime
        Dim FMCSAID2 As String = ""
        Dim InspectionIssueID As Long = 0
        Dim Vehicle1ID As Long = 0
        Dim Vehicle2ID As Long = 0
        Dim mContractID As Long = 0
        Dim strFilename As String
        ' The import uses the text box's contents, so a typed path works as well as a browsed one.
        strFilename = txtFileNameInspections.Text

        ' Called before the empty-path check, so it runs even when the import is refused below.
        FillDOTArray()
        If strFilename <> "" Then
            ' An mContractID of 0 means no contract filter; any other value limits the import to
            ' that one contract.
            If cmbContract.Text <> "" Then mContractID = CType(cmbContract.SelectedItem, ListItem).Value
            Try
                Dim FileDetails As FileInfo = New FileInfo(strFilename)
                Dim strFileShortName As String = FileDetails.Name
                Dim strFileLength As String = CStr(FileDetails.Length)
                ' This single connection serves the insert, the vehicle lookup and the update for
                ' every line until the Finally block closes it.
                objConnection.Open()
                objInspectionIssueAdd.Connection = objConnection
                objInspectionIssueValidate.Connection = objConnection
                objCommand.Connection = objConnection

                ' The insert runs only when no row with the same report number exists for this
                ' contract or any child contract listed under it in ServiceContractParentChildMap.
                ' The trailing SELECT then returns the new identity, or 0 when nothing was
                ' inserted. This means re-importing the same file produces 0 for each row and
                ' takes the update path instead.
                strSQLInspectionIssueAdd = "INSERT INTO RoadsideInspection (ContractID, InspectionDate, DriverID, DriverName, Vehicle1ID, Vehicle1Desc, Vehicle2ID, Vehicle2Desc, Vehicle3ID, Vehicle3Desc, HaveCopy, InspectionDesc, EnteredBy, EnteredDate, EditedBy, EditedDate, "
                strSQLInspectionIssueAdd = strSQLInspectionIssueAdd & "LevelOfInspection, Jurisdiction, NoViolations, EvidenceOfRepair, ViolationDiscovered, FMCSAID, InspectionTime, InspectionState, InspectionReportNo, InspectionCounty, InspectionLocation, InspectionHM, InspectionViolationCount, InspectionOOSCount, InspectionDriverLicense, InspectionDriverState, InspectionDriverDOB, InspectionVehicleType1, InspectionVehicleLicense1, InspectionVehicleVIN1, InspectionVehicleUnit1, InspectionVehicleType2, InspectionVehicleLicense2, InspectionVehicleVIN2, InspectionVehicleUnit2, InspectionVehicleType3, InspectionVehicleLicense3, InspectionVehicleVIN3, InspectionVehicleUnit3, InspectionVehicleType4, InspectionVehicleLicense4, InspectionVehicleVIN4, InspectionVehicleUnit4)"
                strSQLInspectionIssueAdd = strSQLInspectionIssueAdd & " SELECT @ContractID, @InspectionDate, @DriverID, @DriverName, @Vehicle1ID, @Vehicle1Desc, @Vehicle2ID, @Vehicle2Desc, @Vehicle3ID, @Vehicle3Desc, @HaveCopy, @InspectionDesc, @EnteredBy,GETDATE(), @EnteredBy, GETDATE(), "
                strSQLInspectionIssueAdd = strSQLInspectionIssueAdd & " @LevelOfInspection, @Jurisdiction, @NoViolations, @EvidenceOfRepair, @ViolationDiscovered, @FMCSAID, @InspectionTime, @InspectionState, @InspectionReportNo, @InspectionCounty, @InspectionLocation, @InspectionHM, @InspectionViolationCount, @InspectionOOSCount, @InspectionDriverLicense, @InspectionDriverState, @InspectionDriverDOB, @InspectionVehicleType1, @InspectionVehicleLicense1, @InspectionVehicleVIN1, @InspectionVehicleUnit1, @InspectionVehicleType2, @InspectionVehicleLicense2, @InspectionVehicleVIN2, @InspectionVehicleUnit2, @InspectionVehicleType3, @InspectionVehicleLicense3, @InspectionVehicleVIN3, @InspectionVehicleUnit3, @InspectionVehicleType4, @InspectionVehicleLicense4, @InspectionVehicleVIN4, @InspectionVehicleUnit4"
                strSQLInspectionIssueAdd = strSQLInspectionIssueAdd & " WHERE NOT EXISTS (SELECT * FROM RoadsideInspection WHERE ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId) AND InspectionReportNo=@InspectionReportNo);SELECT ISNULL(scope_identity(),0);"
                objInspectionIssueAdd.CommandText = strSQLInspectionIssueAdd
                ' Parameters that the loop never sets keep these placeholder values on every
                ' inserted row. These are DriverID, DriverName, the vehicle 3 fields, HaveCopy,
                ' InspectionDesc, Jurisdiction, EvidenceOfRepair, county, location, the driver
                ' licence, state and DOB fields, and the vehicle 3 and 4 detail fields.
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@FMCSAID", SqlDbType.BigInt)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionDate", SqlDbType.DateTime)).Value = Now
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@DriverID", SqlDbType.BigInt)).Value = 0
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@DriverName", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle1ID", SqlDbType.BigInt)).Value = 0
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle1Desc", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle2ID", SqlDbType.BigInt)).Value = 0
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle2Desc", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle3ID", SqlDbType.BigInt)).Value = 0
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle3Desc", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@HaveCopy", SqlDbType.Bit)).Value = False
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionDesc", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@LevelOfInspection", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@Jurisdiction", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@NoViolations", SqlDbType.Bit)).Value = True
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@EvidenceOfRepair", SqlDbType.Bit)).Value = False
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@ViolationDiscovered", SqlDbType.Bit)).Value = False
                ' The SQL uses @EnteredBy for both EnteredBy and EditedBy, so both columns get
                ' this fixed value.
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA"
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionTime", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionState", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionReportNo", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionCounty", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionLocation", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionHM", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add(New SqlClient.SqlParameter("@InspectionViolationCount", SqlDbType.VarChar)).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionOOSCount", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionDriverLicense", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionDriverState", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionDriverDOB", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleType1", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleLicense1", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleVIN1", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleUnit1", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleType2", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleLicense2", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleVIN2", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleUnit2", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleType3", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleLicense3", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleVIN3", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleUnit3", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleType4", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleLicense4", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleVIN4", SqlDbType.VarChar).Value = ""
                objInspectionIssueAdd.Parameters.Add("@InspectionVehicleUnit4", SqlDbType.VarChar).Value = ""

                ' Looks up a vehicle by contract and VIN. When no vehicle matches, ExecuteScalar
                ' returns Nothing, and CStr turns that into an empty string before the JR.GetValue
                ' call.
                strSQLVehicleProbe = "SELECT ISNULL(ID,0) FROM Vehicle WHERE ContractID=@ContractID AND VIN=@VIN"
                objInspectionIssueValidate.CommandText = strSQLVehicleProbe
                objInspectionIssueValidate.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                objInspectionIssueValidate.Parameters.Add("@VIN", SqlDbType.VarChar).Value = ""

                ' Runs only when the insert was skipped. It changes just the FMCSAID2 column, on
                ' the existing inspection found by the same contract family and report number that
                ' the duplicate check uses.
                strSQLUpdate = "UPDATE RoadsideInspection SET FMCSAID2=@FMCSAID2 WHERE ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId) AND InspectionReportNo=@InspectionReportNo;"
                objCommand.CommandText = strSQLUpdate
                objCommand.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                objCommand.Parameters.Add("@FMCSAID2", SqlDbType.VarChar).Value = ""
                objCommand.Parameters.Add("@InspectionReportNo", SqlDbType.VarChar).Value = ""
                DriverCount = 0
                ' The reader is opened after every command is prepared. A missing file raises an
                ' exception, which the Catch below reports before any row is read.
                BulkMail = New StreamReader(strFilename)
                ' No header line is skipped explicitly; a line whose fifth field is not a date
                ' fails the test below and is dropped like any other.
                Do While BulkMail.EndOfStream = False
                    aryLine = BulkMail.ReadLine
                    BulkRec = SplitQuoted(aryLine)

                    ' This section filters out the rows that do not match DOT numbers in the database
                    RowCount = RowCount + 1
                    ' Column 4 should only be a date, make sure that it is and then process it
                    If BulkRec.Length > 32 AndAlso IsDate(Replace(Trim(BulkRec(4)), """", "")) = True Then
                        ' Reaching this point means the line has at least 33 fields, which covers
                        ' every index read below (the highest is 32). Each field is trimmed and
                        ' all of its double quotes are removed, because SplitQuoted keeps them.
                        FMCSAID = Replace(Trim(BulkRec(0)), """", "")
                        ReportNo = Replace(Trim(BulkRec(1)), """", "")
                        DOT = Replace(Trim(BulkRec(3)), """", "")
                        ' CDate cannot fail here, because IsDate has just accepted the same text.
                        InspectionDate = CDate(Replace(Trim(BulkRec(4)), """", ""))
                        FMCSAID2 = Replace(Trim(BulkRec(5)), """", "")
                        ' The row is dropped below unless this lookup returns a contract greater
                        ' than 0.
                        ContractID = GetContractID(DOT)
                        ' DateDiff by day counts calendar-day boundaries and ignores the time of
                        ' day. An inspection on the same day as the start date gives 0 and is
                        ' skipped, and one on the following day gives 1 and is kept.
                        If ContractID > 0 And (mContractID = 0 Or mContractID = ContractID) And DateDiff(DateInterval.Day, dtStartDate.Value, InspectionDate) > 0 Then
                            objInspectionIssueValidate.Parameters("@ContractID").Value = ContractID
                            ' Reset on each row so that a blank VIN stores 0 instead of the
                            ' previous row's vehicle.
                            Vehicle1ID = 0
                            Vehicle2ID = 0
                            ' Columns 18 and 24 hold the VINs of units 1 and 2; a blank VIN skips
                            ' the lookup.
                            If Replace(Trim(BulkRec(18)), """", "") <> "" Then
                                objInspectionIssueValidate.Parameters("@VIN").Value = Replace(Trim(BulkRec(18)), """", "")
                                Vehicle1ID = CLng(JR.GetValue(CStr(objInspectionIssueValidate.ExecuteScalar)))
                            End If
                            If Replace(Trim(BulkRec(24)), """", "") <> "" Then
                                objInspectionIssueValidate.Parameters("@VIN").Value = Replace(Trim(BulkRec(24)), """", "")
                                Vehicle2ID = CLng(JR.GetValue(CStr(objInspectionIssueValidate.ExecuteScalar)))
                            End If
                            objInspectionIssueAdd.Parameters("@FMCSAID").Value = FMCSAID
                            objInspectionIssueAdd.Parameters("@ContractID").Value = ContractID
                            objInspectionIssueAdd.Parameters("@InspectionDate").Value = InspectionDate
                            objInspectionIssueAdd.Parameters("@Vehicle1ID").Value = Vehicle1ID
                            ' The description is the unit type plus the last four characters of
                            ' the VIN, so type TT with VIN ABC12345 gives "TT 2345". Right returns
                            ' the whole VIN when it is shorter than four characters, and a blank
                            ' VIN leaves the type followed by a space.
                            objInspectionIssueAdd.Parameters("@Vehicle1Desc").Value = Replace(Trim(BulkRec(14)), """", "") & " " & Microsoft.VisualBasic.Right(Replace(Trim(BulkRec(18)), """", ""), 4)
                            objInspectionIssueAdd.Parameters("@Vehicle2ID").Value = Vehicle2ID
                            objInspectionIssueAdd.Parameters("@Vehicle2Desc").Value = Replace(Trim(BulkRec(20)), """", "") & " " & Microsoft.VisualBasic.Right(Replace(Trim(BulkRec(24)), """", ""), 4)
                            ' Column 5 supplies the level text here and is also read into FMCSAID2
                            ' above.
                            objInspectionIssueAdd.Parameters("@LevelOfInspection").Value = "Level " & Replace(Trim(BulkRec(5)), """", "")
                            ' Both flags come from column 32 and are opposites for whole counts. A
                            ' value of 3 sets ViolationDiscovered True and NoViolations False; a
                            ' value of 0 sets the reverse.
                            objInspectionIssueAdd.Parameters("@ViolationDiscovered").Value = IIf(JR.GetValue(Replace(Trim(BulkRec(32)), """", "")) > 0, True, False)
                            objInspectionIssueAdd.Parameters("@NoViolations").Value = IIf(JR.GetValue(Replace(Trim(BulkRec(32)), """", "")) = 0, True, False)
                            objInspectionIssueAdd.Parameters("@InspectionState").Value = Replace(Trim(BulkRec(6)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionReportNo").Value = ReportNo
                            objInspectionIssueAdd.Parameters("@InspectionTime").Value = Replace(Trim(BulkRec(7)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionHM").Value = Replace(Trim(BulkRec(31)), """", "")
                            ' The same column-32 value is also stored unchanged as text.
                            objInspectionIssueAdd.Parameters("@InspectionViolationCount").Value = Replace(Trim(BulkRec(32)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionOOSCount").Value = Replace(Trim(BulkRec(11)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleType1").Value = Replace(Trim(BulkRec(14)), """", "")
                            ' Licence and unit text each join two source columns with a space: 16
                            ' and 17 for the licence, 15 and 19 for the unit (21 and 25 for unit
                            ' 2).
                            objInspectionIssueAdd.Parameters("@InspectionVehicleLicense1").Value = Replace(Trim(BulkRec(16)), """", "") & " " & Replace(Trim(BulkRec(17)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleVIN1").Value = Replace(Trim(BulkRec(18)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleUnit1").Value = Replace(Trim(BulkRec(15)), """", "") & " " & Replace(Trim(BulkRec(19)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleType2").Value = Replace(Trim(BulkRec(20)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleLicense2").Value = Replace(Trim(BulkRec(22)), """", "") & " " & Replace(Trim(BulkRec(23)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleVIN2").Value = Replace(Trim(BulkRec(24)), """", "")
                            objInspectionIssueAdd.Parameters("@InspectionVehicleUnit2").Value = Replace(Trim(BulkRec(21)), """", "") & " " & Replace(Trim(BulkRec(25)), """", "")
                            ' Returns the new RoadsideInspection ID, or 0 when the report number
                            ' was already present for this contract family.
                            InspectionIssueID = CLng(objInspectionIssueAdd.ExecuteScalar)
                            If InspectionIssueID > 0 Then
                                ' CInt needs the new ID to fit in an Integer. A larger ID throws
                                ' OverflowException, which the outer Catch reports, and that ends
                                ' the import at this row.
                                Dim objInspectionIssue As RoadsideInspection = New RoadsideInspection(CInt(InspectionIssueID))
                                objInspectionIssue.AddIssue()
                            Else
                                ' The existing record's FMCSAID2 column receives this row's
                                ' column-0 value.
                                objCommand.Parameters("@FMCSAID2").Value = FMCSAID
                                objCommand.Parameters("@ContractID").Value = ContractID
                                objCommand.Parameters("@InspectionReportNo").Value = ReportNo
                                objCommand.ExecuteNonQuery()
                            End If
                            ' Counts every row that passed the filters, whether it was inserted or
                            ' updated.
                            DriverCount = DriverCount + 1
                            ' Logs each accepted row with an execution time of 0. Each call opens
                            ' a second connection while the import's connection stays open.
                            LogData(CStr(ContractID), DOT, "Inspection", "SUCCESS", 0)

                        End If
                    End If
                Loop
                ' Disposing here and again in Finally is harmless, because disposing a
                ' StreamReader twice has no further effect.
                BulkMail.Dispose()
            Catch eX As Exception
                ' Any exception stops the import at the current line and shows its text. Lines
                ' already processed stay committed.
                MessageBox.Show(eX.ToString)
            Finally
                If BulkMail IsNot Nothing Then BulkMail.Dispose()
                objConnection.Close()
            End Try
        Else
            ' The empty-path check happens after FillDOTArray has already run.
            MsgBox("You must select a File before importing.", , "Cannot Import")
        End If
    End Sub


End Class
