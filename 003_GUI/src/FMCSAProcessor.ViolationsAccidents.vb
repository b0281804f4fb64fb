' Imports two comma-separated extract files line by line into Violations and Accident rows, plus a
' picker for an XML file. Both import handlers first rebuild the DOT-to-contract map with
' FillDOTArray. A line is only used when its DOT number maps to an active contract and, if one is
' chosen in cmbContract, to that contract. dtStartDate bounds both imports. Violations attach to
' an existing roadside inspection found by report number. When an insert is skipped as a
' duplicate, the existing row's descriptions are refreshed instead. Accidents are inserted unless
' the crash report number and sequence already exist. Form load fills the contract list and sets
' both date pickers to today.
Imports System.IO
Imports Logic
Partial Public Class FMCSAProcessor
    Inherits System.Windows.Forms.Form

#Region "Private Events"

    ''' <summary>
    ''' Fields used from each line: 0 is the inspection report number, 2 the DOT number, 3 the
    ''' category, 4 the basic description, 5 OOS, 11 the section description, 12 the group
    ''' description and 13 the unit.
    ''' </summary>
    Private Sub btnProcessViolations_Click(sender As Object, e As EventArgs) Handles btnProcessViolations.Click

        Dim importStart As Date = Now
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdCheckVio As New SqlClient.SqlCommand
        Dim cmdVerifyVio As New SqlClient.SqlCommand
        Dim conn As New SqlClient.SqlConnection(Database.ConnectionString)
        Dim strInsert, strCheckVio, strVerifyVio As String

        Dim intCountTotal As Long = 0
        Dim intCountChanged As Long = 0

        Dim sdrFileStuff As StreamReader = Nothing
        Dim strNextLine As String
        Dim aNextLine() As String

        Dim strResult As String = "Success"
        Dim tempvio As String = ""
        Dim lngContractId As Long = 0
        Dim inspectId As Long = 0
        Dim strReportNo As String = ""
        Dim strFile As String = txtFileNameViolations.Text
        Dim lngContractIDs As Long = 0

        ' The map is rebuilt on every import, so contracts that became active after the form
        ' opened are matched too.
        FillDOTArray()

        ' With no file chosen, a message is shown and nothing is opened.
        If Not (strFile = "") Then

            ' Blank combo text means all contracts are accepted. Otherwise only the selected
            ' ListItem's Value is accepted.
            If Not cmbContract.Text = "" Then
                lngContractIDs = CType(cmbContract.SelectedItem, ListItem).Value
            End If

            ' Any exception shows its full text and stops the import. Rows already written stay in
            ' place because no transaction wraps the loop.
            Try

                'add the violations first
                Dim thisFileViolations As New IO.FileInfo(strFile)
                Dim strFilename As String = thisFileViolations.Name
                Dim strFileSize As String = CStr(thisFileViolations.Length)
                conn.Open()

                cmd.Connection = conn
                cmdCheckVio.Connection = conn
                cmdVerifyVio.Connection = conn

                ' find the roadside inspection the violation belongs to
                strCheckVio = "SELECT ISNULL(ID,0) FROM RoadsideInspection WHERE ContractID=@ContractID AND (FMCSAID=@FMCSAID OR FMCSAID2=@FMCSAID) AND InspectionDate>=@StartDate"

                ' The inspection must belong to the contract, match the report number on either
                ' FMCSAID or FMCSAID2, and fall on or after the start date.
                cmdCheckVio.CommandText = strCheckVio

                ' The parameters are created once with placeholder values and reassigned for each
                ' line, so the same command objects are reused for every row.
                cmdCheckVio.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                cmdCheckVio.Parameters.Add(New SqlClient.SqlParameter("@FMCSAID", SqlDbType.VarChar)).Value = ""
                cmdCheckVio.Parameters.Add(New SqlClient.SqlParameter("@InspectionReportNo", SqlDbType.VarChar)).Value = ""
                ' The start date is read once at click time. Changing the picker mid-import has no
                ' effect.
                cmdCheckVio.Parameters.Add(New SqlClient.SqlParameter("@StartDate", SqlDbType.DateTime)).Value = dtStartDate.Value

                strInsert = "INSERT INTO Violations (ContractID, RoadsideInspectionID, DriverID, VehicleID, Unit, Category, OOS, Crash, EnteredDate, EnteredBy, EditedDate, EditedBy,BasicDesc,SectionDesc,GroupDesc)"
                strInsert += " SELECT @ContractID, @RoadsideInspectionID, @DriverID, @VehicleID, @Unit, @Category, @OOS, @Crash, GETDATE(), @EnteredBy, GETDATE(), @EnteredBy,@BasicDesc,@SectionDesc,@GroupDesc"
                ' The NOT EXISTS skips the insert when the contract, or any child of it in
                ' ServiceContractParentChildMap, already has a violation of the same category on
                ' that inspection. The trailing SELECT returns the new identity, or 0 when nothing
                ' was inserted.
                strInsert += " WHERE NOT EXISTS (SELECT * FROM Violations WHERE ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId) AND RoadsideInspectionID=@RoadsideInspectionID AND Category=@Category);SELECT ISNULL(scope_identity(),0);"

                cmd.CommandText = strInsert

                cmd.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@RoadsideInspectionID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@VehicleID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Unit", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Category", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@OOS", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Crash", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA"
                cmd.Parameters.Add(New SqlClient.SqlParameter("@BasicDesc", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@SectionDesc", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@GroupDesc", SqlDbType.VarChar)).Value = ""

                ' The update matches on the exact ContractID only, not on child contracts.
                strVerifyVio = "UPDATE Violations SET BasicDesc=@BasicDesc,SectionDesc=@SectionDesc,GroupDesc=@GroupDesc WHERE ContractID=@ContractID AND RoadsideInspectionID=@RoadsideInspectionID AND Category=@Category"

                cmdVerifyVio.CommandText = strVerifyVio

                cmdVerifyVio.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                cmdVerifyVio.Parameters.Add(New SqlClient.SqlParameter("@RoadsideInspectionID", SqlDbType.BigInt)).Value = 0
                cmdVerifyVio.Parameters.Add(New SqlClient.SqlParameter("@Category", SqlDbType.VarChar)).Value = ""
                cmdVerifyVio.Parameters.Add(New SqlClient.SqlParameter("@BasicDesc", SqlDbType.VarChar)).Value = ""
                cmdVerifyVio.Parameters.Add(New SqlClient.SqlParameter("@SectionDesc", SqlDbType.VarChar)).Value = ""
                cmdVerifyVio.Parameters.Add(New SqlClient.SqlParameter("@GroupDesc", SqlDbType.VarChar)).Value = ""

                'lines from file
                intCountChanged = 0
                sdrFileStuff = New StreamReader(strFile)
                ' Quotes are stripped from each field again after SplitQuoted and Trim.
                Do Until sdrFileStuff.EndOfStream

                    strNextLine = sdrFileStuff.ReadLine
                    aNextLine = SplitQuoted(strNextLine)

                    intCountTotal = intCountTotal + 1
                    ' Lines with fewer than 14 fields are skipped but still counted in
                    ' intCountTotal.
                    If aNextLine.Length < 14 Then Continue Do

                    strReportNo = Replace(Trim(aNextLine(0)), Chr(34), "")
                    tempvio = Replace(Trim(aNextLine(2)), Chr(34), "")
                    ' A result of 0 means the DOT number belongs to no active contract.
                    lngContractId = GetContractID(tempvio)

                    ' With the filter at 0, any matched contract passes. With the filter at 57,
                    ' only contract 57 passes. And/Or do not short-circuit here, but every operand
                    ' is a plain comparison.
                    If lngContractId > 0 And (lngContractIDs = 0 Or lngContractIDs = lngContractId) Then
                        'does the inspection exist?
                        cmdCheckVio.Parameters("@ContractID").Value = lngContractId
                        cmdCheckVio.Parameters("@FMCSAID").Value = strReportNo
                        cmdCheckVio.Parameters("@InspectionReportNo").Value = strReportNo

                        ' The import only proceeds for this line when the inspection id comes back
                        ' above 0.
                        inspectId = CLng(JR.GetValue(CStr(cmdCheckVio.ExecuteScalar)))

                        If inspectId > 0 Then
                            cmd.Parameters("@ContractID").Value = lngContractId
                            cmd.Parameters("@RoadsideInspectionID").Value = inspectId
                            cmd.Parameters("@Category").Value = Replace(Trim(aNextLine(3)), Chr(34), "")
                            cmd.Parameters("@OOS").Value = Replace(Trim(aNextLine(5)), Chr(34), "")
                            cmd.Parameters("@Unit").Value = Replace(Trim(aNextLine(13)), Chr(34), "")
                            cmd.Parameters("@BasicDesc").Value = Replace(Trim(aNextLine(4)), Chr(34), "")
                            cmd.Parameters("@SectionDesc").Value = Replace(Trim(aNextLine(11)), Chr(34), "")
                            cmd.Parameters("@GroupDesc").Value = Replace(Trim(aNextLine(12)), Chr(34), "")
                            ' A result of 0 means the NOT EXISTS suppressed the insert as a
                            ' duplicate. The existing row's three descriptions are then updated
                            ' from this line instead.
                            If cmd.ExecuteScalar = 0 Then
                                cmdVerifyVio.Parameters("@ContractID").Value = lngContractId
                                cmdVerifyVio.Parameters("@RoadsideInspectionID").Value = inspectId
                                cmdVerifyVio.Parameters("@Category").Value = Replace(Trim(aNextLine(3)), Chr(34), "")
                                cmdVerifyVio.Parameters("@BasicDesc").Value = Replace(Trim(aNextLine(4)), Chr(34), "")
                                cmdVerifyVio.Parameters("@SectionDesc").Value = Replace(Trim(aNextLine(11)), Chr(34), "")
                                cmdVerifyVio.Parameters("@GroupDesc").Value = Replace(Trim(aNextLine(12)), Chr(34), "")
                                cmdVerifyVio.ExecuteNonQuery()
                            End If
                            ' The line is counted and logged whether it inserted a row or updated
                            ' one.
                            intCountChanged = intCountChanged + 1
                            LogData(CStr(lngContractId), tempvio, "Violation", "SUCCESS", 0)
                        End If
                    End If

                Loop
                sdrFileStuff.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                If sdrFileStuff IsNot Nothing Then sdrFileStuff.Dispose()
                ' The connection is closed whether the loop finished or threw.
                conn.Close()
            End Try

        Else
            MsgBox("You must select a File before importing.", MsgBoxStyle.OkOnly, "Cannot Import")
        End If

    End Sub

    ''' <summary>
    ''' Fields used from each line: 0 is the crash report number, 1 the sequence number, 2 the DOT
    ''' number, 3 the date, 4 the city/state and 5–6 the fatal and injured counts. Fields 7–8 are
    ''' the towed and hazmat flags, 9–13 the conditions, 14 the VIN, 15–16 the vehicle description
    ''' parts, 19 the citation and 21 "not preventable".
    ''' </summary>
    Private Sub btnProcessAccidents_Click(sender As Object, e As EventArgs) Handles btnProcessAccidents.Click

        Dim importStart As Date = Now
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdCheckVehicle As New SqlClient.SqlCommand
        Dim conn As New SqlClient.SqlConnection(Database.ConnectionString)

        Dim strInsert As String
        Dim strCheckVehiche As String

        Dim intCountTotal As Long = 0
        Dim intCountChanged As Long = 0

        Dim sdrFileStuff As StreamReader = Nothing
        Dim strNextLine As String
        Dim aNextLine() As String

        Dim strResult As String = "Success"
        Dim strDesc As String = ""
        Dim lngContractId As Long = 0
        Dim strReportNo As String = ""
        Dim strReportSeqNo As String = ""
        Dim dateAccident As Date = Now.Date
        Dim lngVehicleId As Long = 0
        Dim strFile As String = txtFileNameAccidents.Text
        Dim lngContractIDs As Long = 0

        ' Rebuilt for the same reason as in the violations import.
        FillDOTArray()

        If Not (strFile = "") Then

            ' Same contract filter as the violations import: blank means all contracts.
            If Not cmbContract.Text = "" Then
                lngContractIDs = CType(cmbContract.SelectedItem, ListItem).Value
            End If

            Try

                'add the accidents
                Dim thisFileAccidents As New IO.FileInfo(strFile)
                Dim strFilename As String = thisFileAccidents.Name
                Dim strFileSize As String = CStr(thisFileAccidents.Length)
                conn.Open()

                cmd.Connection = conn
                cmdCheckVehicle.Connection = conn

                strInsert = "INSERT INTO Accident (ContractID, DriverID, DriverName, VehicleID, VehicleDesc, AccidentDate,CityState, NumberInjured,NumberFatal,VehicleTowed,HazMatRelease,AccidentReport,Recordable,Description, EnteredBy, EnteredDate, EditedBy, EditedDate, Cited,PostAccidentDocumentation,Vehicle2ID,Vehicle2Desc,Vehicle3ID,Vehicle3Desc,FMCSAID,CrashTime,CrashCounty,CrashLocation,CrashReportNo,DriverLicense,DriverState,DriverDOB,CrashReportSeqNo)"
                strInsert += " SELECT @ContractID, @DriverID, @DriverName, @VehicleID, @VehicleDesc, @AccidentDate, @CityState, @NumberInjured,@NumberFatal,@VehicleTowed,@HazMatRelease,@AccidentReport,@Recordable,@Description, @EnteredBy,GETDATE(), @EnteredBy, GETDATE(), @Cited, @PostAccidentDocumentation,@Vehicle2ID, @Vehicle2Desc, @Vehicle3ID, @Vehicle3Desc,@FMCSAID,@CrashTime,@CrashCounty,@CrashLocation,@CrashReportNo,@DriverLicense,@DriverState,@DriverDOB,@CrashReportSeqNo"
                ' The duplicate check matches on the crash report number plus sequence number
                ' across the contract and its child contracts. Unlike the violations import, the
                ' SELECT result is not read, because the command is run with ExecuteNonQuery.
                strInsert += " WHERE NOT EXISTS (SELECT * FROM Accident WHERE ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId) AND CrashReportNo=@CrashReportNo AND CrashReportSeqNo=@CrashReportSeqNo);SELECT ISNULL(scope_identity(),0);"

                cmd.CommandText = strInsert

                cmd.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverName", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@VehicleID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@VehicleDesc", SqlDbType.VarChar)).Value = ""
                ' Parameters that are never reassigned in the loop keep these values for every
                ' row. DriverID and FMCSAID stay 0, the driver fields stay blank, and Cited,
                ' AccidentReport, Recordable and PostAccidentDocumentation stay False.
                cmd.Parameters.Add(New SqlClient.SqlParameter("@AccidentDate", SqlDbType.DateTime)).Value = Now
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CityState", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@NumberInjured", SqlDbType.Int)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@NumberFatal", SqlDbType.Int)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@VehicleTowed", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlClient.SqlParameter("@HazMatRelease", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlClient.SqlParameter("@AccidentReport", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Recordable", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Description", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "FMCSA"
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Cited", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlClient.SqlParameter("@PostAccidentDocumentation", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle2ID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle2Desc", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle3ID", SqlDbType.BigInt)).Value = 0
                cmd.Parameters.Add(New SqlClient.SqlParameter("@Vehicle3Desc", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CrashTime", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CrashCounty", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CrashLocation", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CrashReportNo", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CrashReportSeqNo", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverLicense", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverState", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverDOB", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlClient.SqlParameter("@FMCSAID", SqlDbType.BigInt)).Value = 0

                ' A vehicle is found by VIN within the same contract.
                strCheckVehiche = "SELECT ISNULL(ID,0) FROM Vehicle WHERE ContractID=@ContractID AND VIN=@VIN"
                cmdCheckVehicle.CommandText = strCheckVehiche

                cmdCheckVehicle.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
                cmdCheckVehicle.Parameters.Add(New SqlClient.SqlParameter("@VIN", SqlDbType.VarChar)).Value = ""

                intCountChanged = 0
                sdrFileStuff = New StreamReader(strFile)
                Do Until sdrFileStuff.EndOfStream

                    strNextLine = sdrFileStuff.ReadLine
                    aNextLine = SplitQuoted(strNextLine)

                    intCountTotal = intCountTotal + 1
                    ' Field 21 is the highest one read, so more than 21 fields are required. Lines
                    ' whose field 3 is not a date are also skipped, though they are still counted.
                    If aNextLine.Length > 21 AndAlso IsDate(Replace(Trim(aNextLine(3)), Chr(34), "")) Then
                        strReportNo = Replace(Trim(aNextLine(0)), Chr(34), "")
                        strReportSeqNo = Replace(Trim(aNextLine(1)), Chr(34), "")
                        strDesc = Replace(Trim(aNextLine(2)), Chr(34), "")
                        dateAccident = CDate(Replace(Trim(aNextLine(3)), Chr(34), ""))
                        lngContractId = GetContractID(strDesc)

                        ' DateDiff by day must exceed 0, so only accidents strictly after the
                        ' start day are taken. With a start of 3/1, a crash on 3/1 is skipped and
                        ' one on 3/2 is imported.
                        If lngContractId > 0 And (lngContractIDs = 0 Or lngContractIDs = lngContractId) And (DateDiff(DateInterval.Day, dtStartDate.Value, dateAccident) > 0) Then

                            cmdCheckVehicle.Parameters("@ContractID").Value = lngContractId
                            ' Reset for each line so a blank VIN saves vehicle 0 rather than the
                            ' previous line's vehicle.
                            lngVehicleId = 0
                            If Not Replace(Trim(aNextLine(14)), Chr(34), "") = "" Then
                                cmdCheckVehicle.Parameters("@VIN").Value = Replace(Trim(aNextLine(14)), Chr(34), "")
                                lngVehicleId = CLng(JR.GetValue(CStr(cmdCheckVehicle.ExecuteScalar)))
                            End If

                            cmd.Parameters("@CrashReportNo").Value = strReportNo
                            cmd.Parameters("@CrashReportSeqNo").Value = strReportSeqNo
                            cmd.Parameters("@ContractID").Value = lngContractId
                            cmd.Parameters("@AccidentDate").Value = dateAccident
                            cmd.Parameters("@VehicleID").Value = lngVehicleId
                            ' For example, 15="FORD", 16="TRUCK" and 14="123" give "FORD TRUCK
                            ' 123".
                            cmd.Parameters("@VehicleDesc").Value = Replace(Trim(aNextLine(15)), Chr(34), "") & " " & Replace(Trim(aNextLine(16)), Chr(34), "") & " " & Replace(Trim(aNextLine(14)), Chr(34), "")
                            cmd.Parameters("@CityState").Value = Replace(Trim(aNextLine(4)), Chr(34), "")
                            cmd.Parameters("@NumberFatal").Value = JR.GetValue(Replace(Trim(aNextLine(5)), Chr(34), ""))
                            cmd.Parameters("@NumberInjured").Value = JR.GetValue(Replace(Trim(aNextLine(6)), Chr(34), ""))
                            ' Only an exact "Y" counts as true; "y" or "Yes" gives False.
                            cmd.Parameters("@VehicleTowed").Value = IIf(Replace(Trim(aNextLine(7)), Chr(34), "") = "Y", True, False)
                            cmd.Parameters("@HazMatRelease").Value = IIf(Replace(Trim(aNextLine(8)), Chr(34), "") = "Y", True, False)
                            ' Each non-blank condition, citation or preventability field adds one
                            ' labelled line to the description. When all of them are blank, the
                            ' description is empty.
                            Dim tempDescX As String = ""
                            If Not Replace(Trim(aNextLine(9)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Trafficway Desc: " & Replace(Trim(aNextLine(9)), Chr(34), "") & vbNewLine
                            End If
                            If Not Replace(Trim(aNextLine(10)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Access Control Desc: " & Replace(Trim(aNextLine(10)), Chr(34), "") & vbNewLine
                            End If
                            If Not Replace(Trim(aNextLine(11)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Road Surface Condition Desc: " & Replace(Trim(aNextLine(11)), Chr(34), "") & vbNewLine
                            End If
                            If Not Replace(Trim(aNextLine(12)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Weather Condition Desc: " & Replace(Trim(aNextLine(12)), Chr(34), "") & vbNewLine
                            End If
                            If Not Replace(Trim(aNextLine(13)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Light Condition Desc: " & Replace(Trim(aNextLine(13)), Chr(34), "") & vbNewLine
                            End If
                            If Not Replace(Trim(aNextLine(19)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Citation Desc: " & Replace(Trim(aNextLine(19)), Chr(34), "") & vbNewLine
                            End If
                            If Not Replace(Trim(aNextLine(21)), Chr(34), "") = "" Then
                                tempDescX = tempDescX & "Not Prventable: " & Replace(Trim(aNextLine(21)), Chr(34), "") & vbNewLine
                            End If
                            cmd.Parameters("@Description").Value = tempDescX

                            cmd.ExecuteNonQuery()
                            ' Duplicates that the NOT EXISTS skipped are counted and logged here
                            ' too.
                            intCountChanged = intCountChanged + 1
                            LogData(CStr(lngContractId), strDesc, "Accident", "SUCCESS", 0)
                        End If
                    End If
                Loop
                sdrFileStuff.Dispose()

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                ' The reader and connection are released on both success and failure.
                If sdrFileStuff IsNot Nothing Then sdrFileStuff.Dispose()
                conn.Close()
            End Try

        Else
            MsgBox("You must select a File before importing.", MsgBoxStyle.OkOnly, "Cannot Import")
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Until the user changes dtStartDate, the default start date of today limits both imports to
    ''' records dated today or later.
    ''' </summary>
    Private Sub FMCSAProcessor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadContracts()
        dtStartDate.Value = Now.Date
        dtSMSDate.Value = Now.Date
    End Sub

    Private Sub btnBrowseXML_Click(sender As Object, e As EventArgs) Handles btnBrowseXML.Click

        OpenFileDialogXML.Title = "Please Select XML File to Process"
        ' Only .xml files are offered in the dialog.
        OpenFileDialogXML.Filter = "XML Files|*.xml;"
        OpenFileDialogXML.ShowDialog()

    End Sub

    Private Sub OpenFileDialogXML_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogXML.FileOk
        ' Only a confirmed choice reaches FileOk, so cancelling the dialog leaves the previous
        ' path in place.
        txtFileNameXML.Text = OpenFileDialogXML.FileName.ToString
    End Sub

#End Region

End Class
