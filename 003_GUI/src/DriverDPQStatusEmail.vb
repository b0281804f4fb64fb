' Builds a status email about one driver's DPQ checks, lets the user choose recipients from the
' staff of that driver's contract, and hands the message with up to five file attachments to an
' AutomationServer_EmailsSent record. FillData must be called first: it reads the driver row,
' fills the subject and body templates from cached CompanySettings by replacing #KEY# tokens, then
' calls RefreshGridView with the driver's contract ID to list staff who have an email address.
' btnSend_Click then reads the ticked grid rows and the five attachment text boxes, and calls
' Create on an open connection. Each browse button opens its own file dialog, whose FileOk handler
' copies the chosen path into the matching text box.
Imports GlobalExtensions
Imports Logic
Imports System.Data.SqlClient
Public Class DriverDPQStatusEmail
    ''' <summary>
    ''' Rebuilds the recipient grid for one contract, with one row per staff member who has a
    ''' non-blank email; column 0 is the checkbox that btnSend_Click reads and column 4 holds the
    ''' address it sends to.
    ''' </summary>
    Private Sub RefreshGridView(ContractID As Long)
        Dim cmd As New SqlCommand
        Dim con As New SqlConnection(Logic.Database.ConnectionString)
        Try
            Cursor.Current = Cursors.WaitCursor

            cmd.Connection = con
            con.Open()

            Dim cbocol As New DataGridViewCheckBoxColumn
            ' The checkbox column is added before ColumnCount is set, so on a grid that starts
            ' with no columns it becomes column 0 and the remaining six positions are filled with
            ' text columns.
            dgClientStaff.Columns.Add(cbocol)

            ' Clearing rows first keeps a repeat call from appending a second copy of the staff
            ' list.
            dgClientStaff.Rows.Clear()
            dgClientStaff.ColumnCount = 7
            dgClientStaff.AllowUserToDeleteRows = False
            dgClientStaff.AllowUserToOrderColumns = False
            dgClientStaff.AllowUserToAddRows = False

            'column headers
            dgClientStaff.Columns(0).HeaderText = "Select"
            ' Column 0 is left editable, unlike columns 2 to 6, so the user can tick recipients.
            dgClientStaff.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(0).Visible = True

            dgClientStaff.Columns(1).HeaderText = "ID"
            dgClientStaff.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The staff ID is kept in a hidden column and is not shown to the user.
            dgClientStaff.Columns(1).Visible = False

            dgClientStaff.Columns(2).HeaderText = "Category"
            dgClientStaff.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(2).ReadOnly = True

            dgClientStaff.Columns(3).HeaderText = "Name"
            dgClientStaff.Columns(3).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(3).ReadOnly = True

            dgClientStaff.Columns(4).HeaderText = "Email"
            dgClientStaff.Columns(4).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(4).ReadOnly = True
            dgClientStaff.Columns(4).Frozen = True

            dgClientStaff.Columns(5).HeaderText = "Title"
            dgClientStaff.Columns(5).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(5).ReadOnly = True

            dgClientStaff.Columns(6).HeaderText = "Driver Application Submitted Checked"
            dgClientStaff.Columns(6).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(6).ReadOnly = True

            dgClientStaff.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            dgClientStaff.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            dgClientStaff.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Only ID, CategoryName, Name, Email, Title and ENDriverApp are read below. The LEFT
            ' JOIN keeps staff who have no category, and ISNULL turns their category into an empty
            ' string. Rows come back sorted by category, then name, then ID, and that becomes the
            ' grid order.
            Dim cmdstring = "SELECT ClientStaff.ID,ClientStaff.Name,ClientStaff.Title, ClientStaff.Phone1, ClientStaff.PhoneType1, ClientStaff.Phone2, ClientStaff.PhoneType2, ClientStaff.Phone3, ClientStaff.PhoneType3, ClientStaff.Email, ClientStaff.Address, ClientStaff.City, ClientStaff.State, ClientStaff.Zip, ClientStaff.Notes, ClientStaff.EnteredDate, ClientStaff.EnteredBy, ClientStaff.EditedDate, ClientStaff.EditedBy,ISNULL(ClientStaffCategory.Name,'') AS CategoryName,
                        ENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, 
                         ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, ENIssueAccident,ENIssueRoadsideInsp, ENIssueRegDoc, ENIssueDA, ENIssueSS, ENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, 
                         ENFMCSAViolation, ENFMCSASS
                FROM ClientStaff LEFT JOIN ClientStaffCategory ON ClientStaff.CategoryID=ClientStaffCategory.ID
                WHERE ClientStaff.ContractID=@ContractID
                ORDER BY ClientStaffCategory.Name,ClientStaff.Name,ClientStaff.ID"

            cmd.CommandText = cmdstring
            cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            Dim rd As SqlDataReader = cmd.ExecuteReader
            Do While rd.Read
                ' A NULL email gives an empty string through ToString, so staff with a missing or
                ' empty address are skipped and can never be chosen as recipients.
                If rd.Item("Email").ToString <> "" Then

                    Dim rowID As Long = dgClientStaff.Rows.Add
                    ' Every row starts unticked, so nothing is sent until the user picks
                    ' recipients.
                    dgClientStaff.Rows(rowID).Cells(0).Value = False
                    dgClientStaff.Rows(rowID).Cells(1).Value = rd.Item("ID")
                    dgClientStaff.Rows(rowID).Cells(2).Value = rd.Item("CategoryName")
                    dgClientStaff.Rows(rowID).Cells(3).Value = rd.Item("Name")
                    dgClientStaff.Rows(rowID).Cells(4).Value = rd.Item("Email")
                    dgClientStaff.Rows(rowID).Cells(5).Value = rd.Item("Title")
                    ' AndAlso stops CBool from running on a DBNull, so a NULL flag and a false
                    ' flag both show "NO".
                    dgClientStaff.Rows(rowID).Cells(6).Value = IIf(Not IsDBNull(rd.Item("ENDriverApp")) AndAlso CBool(rd.Item("ENDriverApp")), "YES", "NO")
                End If
            Loop


            dgClientStaff.AutoResizeColumns()
            dgClientStaff.AutoResizeCells(True)

            rd.Close()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so FillData still finishes and leaves the
            ' grid partly filled or empty.
            MessageBox.Show(ex.ToString)
        Finally
            ' The reader has already been closed on the success path, and this closes the
            ' connection on every path.
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Public entry point that loads one driver and prepares the subject, body and recipient list.
    ''' If no driver row matches, every placeholder becomes an empty string and ContractID stays 0.
    ''' </summary>
    Public Sub FillData(DriverID As Long)
        Dim con As New SqlClient.SqlConnection(Database.ConnectionString)
        Dim ContractID As Long = 0
        Dim CustomerName As String = ""
        Dim DriverName As String = ""
        Dim MVRStatus As String = ""
        Dim MVRNote As String = ""
        Dim PSPStatus As String = ""
        Dim PSPNote As String = ""
        Dim CBCStatus As String = ""
        Dim CBCNote As String = ""
        Dim DrugResultsStatus As String = ""
        Dim DrugResultsNote As String = ""
        Dim InitialReviewStatus As String = ""
        Dim InitialReviewNote As String = ""
        Dim SPHStatus As String = ""
        Dim SPHNote As String = ""
        Dim DACHStatus As String = ""
        Dim DACHNote As String = ""

        Dim cs As CompanySettings = CompanySettings.LoadCached
        Dim rd As SqlDataReader
        Dim cmd As New SqlCommand
        cmd.Connection = con
        ' The connection is opened before the Try, so a failure to open goes straight to the
        ' caller and nothing further runs.
        con.Open()
        Try
        hecBody.LicenceKey = "YOUR-HTMLEDITOR-LICENCE-KEY"
        hecBody.LicenceActivationKey = "YOUR-HTMLEDITOR-LICENCE-ACTIVATION-KEY"
        JR.wait(1)
        ' Clears any earlier body from the editor before the new template is loaded.
        hecBody.Document.Body.InnerText = ""
        cmd.CommandText = "SELECT Driver.ID AS DriverID,Driver.FirstName,Driver.MiddleName,Driver.LastName,Driver.Suffix,ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,
Driver.DPQMVRStatus,Driver.DPQMVRNote,Driver.DPQPSPStatus,Driver.DPQPSPNote,Driver.DPQCBCStatus,Driver.DPQCBCNote,Driver.DPQDrugTestStatus,Driver.DPQDrugTestNote,Driver.DPQInitialReviewStatus,Driver.DPQInitialReviewNote,Driver.DPQSPHStatus3,driver.DPQSPHNote3,driver.DPQDACHStatus,Driver.DPQDACHNote
FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
WHERE Driver.ID=@DriverID"
        cmd.Parameters.AddWithValue("DriverID", DriverID)
        rd = cmd.ExecuteReader
        If rd.Read Then
            ' A driver with no contract gets ContractID 0, which then decides which staff
            ' RefreshGridView lists.
            ContractID = If(IsDBNull(rd.Item("ContractID")), 0L, CLng(rd.Item("ContractID")))
            CustomerName = rd.Item("CUstomerName").ToString
            ' Builds the name as "Last, First Middle Suffix". The spaces are always added, so a
            ' blank middle name or suffix leaves extra spaces.
            DriverName = rd.Item("LastName") & ", " & rd.Item("FirstName") & " " & rd.Item("MiddleName") & " " & rd.Item("Suffix")
            MVRStatus = rd.Item("DPQMVRStatus").ToString
            MVRNote = rd.Item("DPQMVRNote").ToString
            PSPStatus = rd.Item("DPQPSPStatus").ToString
            PSPNote = rd.Item("DPQPSPNote").ToString
            CBCStatus = rd.Item("DPQCBCStatus").ToString
            CBCNote = rd.Item("DPQCBCNote").ToString
            DrugResultsStatus = rd.Item("DPQDrugTestStatus").ToString
            DrugResultsNote = rd.Item("DPQDrugTestNote").ToString
            InitialReviewStatus = rd.Item("DPQInitialReviewStatus").ToString
            InitialReviewNote = rd.Item("DPQInitialReviewNote").ToString
            ' The SPH placeholders are read from the columns ending in 3.
            SPHStatus = rd.Item("DPQSPHStatus3").ToString
            SPHNote = rd.Item("DPQSPHNote3").ToString
            DACHStatus = rd.Item("DPQDACHStatus").ToString
            DACHNote = rd.Item("DPQDACHNote").ToString
        End If
        rd.Close()
        Finally
            ' There is no Catch, so a query error closes the connection and then propagates to the
            ' caller.
            con.Close()
        End Try

        ' The subject and body templates come from the cached company settings and carry #KEY#
        ' tokens.
        Dim Subject As String = cs.emailDPQStatusSubject
        Dim Body As String = cs.emailDPQStatusBody

        ' ContractID is a Long and is stored as its text form, for example 42 becomes "42" and no
        ' contract becomes "0".
        Dim rplList As New Dictionary(Of String, String) From
        {
            {"CONTRACTID", ContractID},
            {"CUSTOMERNAME", CustomerName},
            {"DRIVERNAME", DriverName},
            {"MVR_STATUS", MVRStatus},
            {"MVR_NOTES", MVRNote},
            {"PSP_STATUS", PSPStatus},
            {"PSP_NOTES", PSPNote},
            {"CBC_STATUS", CBCStatus},
            {"CBC_NOTES", CBCNote},
            {"DRUGRESULTS_STATUS", DrugResultsStatus},
            {"DRUGRESULTS_NOTES", DrugResultsNote},
            {"INITIALREVIEW_STATUS", InitialReviewStatus},
            {"INITIALREVIEW_NOTES", InitialReviewNote},
            {"SPH_STATUS", SPHStatus},
            {"SPH_NOTES", SPHNote},
            {"DACH_STATUS", DACHStatus},
            {"DACH_NOTES", DACHNote}
        }

        ' Each key is wrapped in # and replaced in both the subject and the body, for example
        ' #CUSTOMERNAME# becomes the customer's name. String.Replace is case-sensitive, so tokens
        ' in the template must be uppercase to match.
        For Each pair In rplList
            Subject = Subject.Replace("#" & pair.Key & "#", pair.Value)
            Body = Body.Replace("#" & pair.Key & "#", pair.Value)
        Next

        ' Apostrophes are removed after substitution, so they are also stripped from inserted
        ' values, for example a note "don't" becomes "dont".
        Subject = Subject.Replace("'", "")
        Body = Body.Replace("'", "")

        txtSubject.Text = Subject
        ' The body is set as HTML, so markup in the template renders in the editor and is read
        ' back as InnerHtml when sending.
        hecBody.Document.Body.InnerHtml = Body

        ' The grid is filled last, using the contract found for this driver, so recipients are
        ' always that contract's staff.
        RefreshGridView(ContractID)
    End Sub

    ''' <summary>
    ''' Collects ticked recipients and the chosen attachments into one email record and passes it to
    ''' Create. Because nothing is caught, a file read error or an error from Create reaches the
    ''' caller, and the connection is still closed by the Finally.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click

        Dim cs As CompanySettings = CompanySettings.LoadCached
        Dim fromid = cs.emailDPQStatusFromID
        Dim con As New SqlConnection(Database.ConnectionString)
        con.Open()
        Try

        ' checkbox selection
        Dim emailString As String = ""
        For Each Row As DataGridViewRow In dgClientStaff.Rows
            ' Cells start as Boolean False in RefreshGridView, so only rows the user has ticked
            ' compare equal to True.
            If Row.Cells(0).Value = True Then
                emailString += Row.Cells(4).Value & ";"
            End If
        Next

        ' With no row ticked, no files are read and no record is created; only the warning is
        ' shown.
        If emailString <> "" Then

            'attachment 1
            Dim fileData1 As Byte() = New Byte() {}
            Dim oShortFileName1 = ""
            If txtAttachment1.Text <> "" Then

                ' Attachment 1
                Dim vTokens() As String
                ' The file name is taken after the last backslash, for example C:\Docs\report.pdf
                ' gives report.pdf. The name comes from the dialog while the bytes come from the
                ' text box path, and the two agree when the text box was set by FileOk.
                vTokens = Split(OpenFileDialog1.FileName, "\")
                oShortFileName1 = vTokens(UBound(vTokens))
                Dim reader As IO.BinaryReader = New IO.BinaryReader(System.IO.File.OpenRead(txtAttachment1.Text))
                ' Reads the whole file into memory in one call.
                fileData1 = reader.ReadBytes(reader.BaseStream.Length)
                reader.Close()
                reader = Nothing

            End If

            'attachment 2
            Dim fileData2 As Byte() = New Byte() {}
            Dim oShortFileName2 = ""
            If txtAttachment2.Text <> "" Then

                ' Attachment 2
                Dim vTokens() As String
                ' Same steps as slot 1, using dialog 2 and text box 2.
                vTokens = Split(OpenFileDialog2.FileName, "\")
                oShortFileName2 = vTokens(UBound(vTokens))
                Dim reader As IO.BinaryReader = New IO.BinaryReader(System.IO.File.OpenRead(txtAttachment2.Text))
                fileData2 = reader.ReadBytes(reader.BaseStream.Length)
                reader.Close()
                reader = Nothing

            End If

            'attachment 3
            Dim fileData3 As Byte() = New Byte() {}
            Dim oShortFileName3 = ""
            If txtAttachment3.Text <> "" Then

                Dim vTokens() As String
                ' Same steps as slot 1, using dialog 3 and text box 3.
                vTokens = Split(OpenFileDialog3.FileName, "\")
                oShortFileName3 = vTokens(UBound(vTokens))
                Dim reader As IO.BinaryReader = New IO.BinaryReader(System.IO.File.OpenRead(txtAttachment3.Text))
                fileData3 = reader.ReadBytes(reader.BaseStream.Length)
                reader.Close()
                reader = Nothing


            End If


            'attachment 4
            Dim fileData4 As Byte() = New Byte() {}
            Dim oShortFileName4 = ""
            If txtAttachment4.Text <> "" Then


                Dim vTokens() As String
                ' Same steps as slot 1, using dialog 4 and text box 4.
                vTokens = Split(OpenFileDialog4.FileName, "\")
                oShortFileName4 = vTokens(UBound(vTokens))
                Dim reader As IO.BinaryReader = New IO.BinaryReader(System.IO.File.OpenRead(txtAttachment4.Text))
                fileData4 = reader.ReadBytes(reader.BaseStream.Length)
                reader.Close()
                reader = Nothing

            End If


            'attachment 5
            Dim fileData5 As Byte() = New Byte() {}
            Dim oShortFileName5 = ""
            If txtAttachment5.Text <> "" Then


                Dim vTokens() As String
                ' Same steps as slot 1, using dialog 5 and text box 5.
                vTokens = Split(OpenFileDialog5.FileName, "\")
                oShortFileName5 = vTokens(UBound(vTokens))
                Dim reader As IO.BinaryReader = New IO.BinaryReader(System.IO.File.OpenRead(txtAttachment5.Text))
                fileData5 = reader.ReadBytes(reader.BaseStream.Length)
                reader.Close()
                reader = Nothing

            End If


            ' The recipients, subject and the current HTML from the editor are copied in, so any
            ' edits the user made after FillData are included.
            Dim emailobject As New AutomationServer_EmailsSent
            With emailobject
                .EmailFromId = fromid
                .EmailTo = emailString
                .EmailSubject = txtSubject.Text
                .KeepSubject = True
                .EmailBody = hecBody.Document.Body.InnerHtml
                .isHTML = True
                ' Each attachment's data, length and name are set only when its text box is
                ' filled, and a skipped slot leaves those properties unset on the record.
                If txtAttachment1.Text <> "" Then
                    .EmailAttachmentData = fileData1
                    .EmailAttachmentLength = fileData1.Length
                    .EmailAttachmentName = oShortFileName1
                End If
                If txtAttachment2.Text <> "" Then
                    .EmailAttachmentData2 = fileData2
                    .EmailAttachmentLength2 = fileData2.Length
                    .EmailAttachmentName2 = oShortFileName2
                End If
                If txtAttachment3.Text <> "" Then
                    .EmailAttachmentData3 = fileData3
                    .EmailAttachmentLength3 = fileData3.Length
                    .EmailAttachmentName3 = oShortFileName3
                End If
                If txtAttachment4.Text <> "" Then
                    .EmailAttachmentData4 = fileData4
                    .EmailAttachmentLength4 = fileData4.Length
                    .EmailAttachmentName4 = oShortFileName4
                End If
                If txtAttachment5.Text <> "" Then
                    .EmailAttachmentData5 = fileData5
                    .EmailAttachmentLength5 = fileData5.Length
                    .EmailAttachmentName5 = oShortFileName5
                End If

            End With


            ' The success message shows only if Create returns without throwing, because an
            ' exception skips it and jumps to Finally.
            emailobject.Create(con)
            MsgBox("Email has been sent!", vbOKOnly, Nothing)

        Else
            MsgBox("You must select one or more recipients!", vbOKOnly, Nothing)
        End If

        Finally
            ' Closes the connection that was opened before the Try, whether or not anything was
            ' created.
            con.Close()
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Closes the form without sending anything.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Showing the dialog does not by itself change the text box; the path is stored only through
    ''' the FileOk handler, so cancelling keeps the earlier selection.
    ''' </summary>
    Private Sub btnBrowse1_Click(sender As Object, e As EventArgs) Handles btnBrowse1.Click
        Me.OpenFileDialog1.Title = "Please Select File to Attach"
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' FileOk is raised only when the user confirms a file, so the text box then holds the full
    ''' path that btnSend_Click reads.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Me.txtAttachment1.Text = Me.OpenFileDialog1.FileName.ToString
    End Sub

    ''' <summary>
    ''' The same pattern repeats for attachment slots 2 to 5, each with its own dialog and text box.
    ''' </summary>
    Private Sub btnBrowse2_Click(sender As Object, e As EventArgs) Handles btnBrowse2.Click
        Me.OpenFileDialog2.Title = "Please Select File to Attach"
        Me.OpenFileDialog2.ShowDialog()
    End Sub

    Private Sub OpenFileDialog2_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog2.FileOk
        Me.txtAttachment2.Text = Me.OpenFileDialog2.FileName.ToString
    End Sub

    Private Sub btnBrowse3_Click(sender As Object, e As EventArgs) Handles btnBrowse3.Click
        Me.OpenFileDialog3.Title = "Please Select File to Attach"
        Me.OpenFileDialog3.ShowDialog()
    End Sub

    Private Sub OpenFileDialog3_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog3.FileOk
        Me.txtAttachment3.Text = Me.OpenFileDialog3.FileName.ToString
    End Sub

    Private Sub btnBrowse4_Click(sender As Object, e As EventArgs) Handles btnBrowse4.Click
        Me.OpenFileDialog4.Title = "Please Select File to Attach"
        Me.OpenFileDialog4.ShowDialog()
    End Sub

    Private Sub OpenFileDialog4_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog4.FileOk
        Me.txtAttachment4.Text = Me.OpenFileDialog4.FileName.ToString
    End Sub

    Private Sub btnBrowse5_Click(sender As Object, e As EventArgs) Handles btnBrowse5.Click
        Me.OpenFileDialog5.Title = "Please Select File to Attach"
        Me.OpenFileDialog5.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the fifth attachment path, which btnSend_Click reads as slot 5.
    ''' </summary>
    Private Sub OpenFileDialog5_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog5.FileOk
        Me.txtAttachment5.Text = Me.OpenFileDialog5.FileName.ToString
    End Sub

End Class
