'The driver window's tabs that existed nowhere (DriverEntry's designer makes them): each shows the part of the Driver
'that DriverEntry hands it with SetValues and, where DriverEntry asks with GetUserEdits, writes the edits back into
'that same Driver, which DriverEntry then saves.

''' <summary>What the driver tabs share: the Driver shown, a caption beside each field, dates that may be unset.</summary>
Public MustInherit Class DriverEntryTab
    Inherits UserControl

    ''' <summary>
    ''' Holds the Driver passed to the last SetValues call and stays Nothing until then. Every
    ''' subclass's SetValues sets it first, and the GetUserEdits methods read it without a check, so
    ''' they must only run after SetValues.
    ''' </summary>
    Protected _driver As Logic.Driver

    ''' <summary>
    ''' Lays out a grid of two columns 400 pixels apart, with rows 28 pixels apart from (12,12). For
    ''' example, column 1, row 3 gives x = 412 and y = 96, so the label sits at (412, 99) and the
    ''' control at (532, 96). The label is 115 wide and the control starts 120 to the right of x.
    ''' </summary>
    Protected Sub AddField(caption As String, ctl As Control, column As Integer, row As Integer, Optional width As Integer = 200)
        Dim x = 12 + column * 400, y = 12 + row * 28
        Controls.Add(New Label With {.Text = caption, .Location = New Point(x, y + 3), .Size = New Size(115, 20)})
        ctl.Location = New Point(x + 120, y)
        ctl.Width = width
        Controls.Add(ctl)
    End Sub

    ''' <summary>
    ''' The check box on the picker is what lets a date be unset; SetDate and GetDate read and write
    ''' it as "has a date".
    ''' </summary>
    Protected Shared Function NewDate() As DateTimePicker
        Return New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True}
    End Function

    ''' <summary>
    ''' A NullDate leaves the picker's Value as it was and only clears the check. Checked is
    ''' assigned after Value so it ends up matching whether a date was given.
    ''' </summary>
    Protected Shared Sub SetDate(dt As DateTimePicker, value As Date)
        value = Logic.DateExtensions.Clip(value)
        If value <> Logic.DateExtensions.NullDate Then dt.Value = value
        dt.Checked = value <> Logic.DateExtensions.NullDate
    End Sub

    ''' <summary>
    ''' Unchecked returns NullDate whatever date the picker shows; checked returns the date with its
    ''' time dropped. This mirrors SetDate, so an unset date survives a load and save unchanged.
    ''' </summary>
    Protected Shared Function GetDate(dt As DateTimePicker) As Date
        Return If(dt.Checked, dt.Value.Date, Logic.DateExtensions.NullDate)
    End Function

    ''' <summary>
    ''' The blank first item lets the user pick "no value", which reads back through Text as an
    ''' empty string; the given items follow in their own order.
    ''' </summary>
    Protected Shared Function NewList(items As IEnumerable(Of String), Optional style As ComboBoxStyle = ComboBoxStyle.DropDownList) As ComboBox
        Dim ddl As New ComboBox With {.DropDownStyle = style}
        ddl.Items.Add("")
        ddl.Items.AddRange(items.ToArray())
        Return ddl
    End Function

    ''' <summary>
    ''' Editable styles take any text directly. A DropDownList can only show listed items, so a
    ''' stored value missing from the list is appended and selected; a load followed by GetUserEdits
    ''' then keeps it. For example, a state of "XX" not in the list becomes the last item. Appended
    ''' items stay for later drivers, and an empty value matches the blank first item.
    ''' </summary>
    Protected Shared Sub SelectText(ddl As ComboBox, value As String)
        If ddl.DropDownStyle <> ComboBoxStyle.DropDownList Then
            ddl.Text = value
        ElseIf Not ddl.Items.Contains(value) Then
            ddl.SelectedIndex = ddl.Items.Add(value)
        Else
            ddl.SelectedItem = value
        End If
    End Sub

    ''' <summary>
    ''' Does nothing by default. permFunc takes a permission name and answers whether the user holds
    ''' it; in this file only DriverEntry_MVRs overrides it.
    ''' </summary>
    Public Overridable Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
    End Sub

    ''' <summary>
    ''' Implementations must store the driver in _driver so later edits land in the same object.
    ''' </summary>
    Public MustOverride Sub SetValues(driver As Logic.Driver)
End Class

''' <summary>Name, birth date, SSN, licence, endorsements, hire/termination, pre-qualification and the compliance dates.
''' First and last name are required: onValidation is told whether they are filled.</summary>
Public Class DriverEntry_DriverInfo
    Inherits DriverEntryTab

    ''' <summary>
    ''' Receives True when the validator reports no errors; when it is Nothing, the check still runs
    ''' but no one is told.
    ''' </summary>
    Public Property onValidation As OnValidationDelegate

    ''' <summary>
    ''' The two required boxes are declared WithEvents so required_TextChanged can handle their
    ''' TextChanged.
    ''' </summary>
    Friend WithEvents txtFirstName As New TextBox
    Friend txtMiddleName As New TextBox
    Friend WithEvents txtLastName As New TextBox
    Friend txtSuffix As New TextBox
    Friend dtDOB As DateTimePicker = NewDate()
    Friend txtSSN As New TextBox
    Friend txtDLNumber As New TextBox
    Friend ddlDLState As ComboBox = NewList(Logic.State.List())
    Friend txtDLClass As New TextBox
    Friend dtDLExpire As DateTimePicker = NewDate()
    Friend chkH As New CheckBox With {.Text = "H (Hazmat)"}
    Friend chkN As New CheckBox With {.Text = "N (Tank)"}
    Friend chkP As New CheckBox With {.Text = "P (Passenger)"}
    Friend dtHireDate As DateTimePicker = NewDate()
    Friend chkTerminated As New CheckBox With {.Text = "Terminated"}
    Friend dtTermDate As DateTimePicker = NewDate()
    Friend chkPreQual As New CheckBox With {.Text = "PreQual"}
    Friend chkFollowUp As New CheckBox With {.Text = "Follow-Up Testing Program"}
    Friend dtMCExpire As DateTimePicker = NewDate()
    Friend dtMVRExpire As DateTimePicker = NewDate()
    Friend dtCOVExpire As DateTimePicker = NewDate()
    Friend dtAnnualDashExpire As DateTimePicker = NewDate()
    Friend validator As New Validator

    ''' <summary>
    ''' Column 0 holds identity and employment data in rows 0–5 and 7–11, with row 6 left empty.
    ''' Column 1 holds licence and compliance dates in rows 0–10. The Endorsements caption labels
    ''' only H; N and P sit beneath it with blank captions.
    ''' </summary>
    Sub New()
        AddField("First Name", txtFirstName, 0, 0)
        AddField("Middle Name", txtMiddleName, 0, 1)
        AddField("Last Name", txtLastName, 0, 2)
        AddField("Suffix", txtSuffix, 0, 3, 60)
        AddField("Date of Birth", dtDOB, 0, 4, 130)
        AddField("SSN", txtSSN, 0, 5, 130)
        AddField("Hire Date", dtHireDate, 0, 7, 130)
        AddField("", chkTerminated, 0, 8)
        AddField("Term Date", dtTermDate, 0, 9, 130)
        AddField("", chkPreQual, 0, 10)
        AddField("", chkFollowUp, 0, 11)
        AddField("DL Number", txtDLNumber, 1, 0)
        AddField("DL State", ddlDLState, 1, 1, 80)
        AddField("DL Class", txtDLClass, 1, 2, 80)
        AddField("DL Expires", dtDLExpire, 1, 3, 130)
        AddField("Endorsements", chkH, 1, 4)
        AddField("", chkN, 1, 5)
        AddField("", chkP, 1, 6)
        AddField("Med Card Expires", dtMCExpire, 1, 7, 130)
        AddField("MVR Expires", dtMVRExpire, 1, 8, 130)
        AddField("Annual Review", dtCOVExpire, 1, 9, 130)
        AddField("DACH Expires", dtAnnualDashExpire, 1, 10, 130)
    End Sub

    ''' <summary>
    ''' Each SetDate turns a NullDate into an unchecked picker.
    ''' </summary>
    Public Overrides Sub SetValues(driver As Logic.Driver)
        _driver = driver
        With driver
            txtFirstName.Text = .firstName
            txtMiddleName.Text = .middleName
            txtLastName.Text = .lastName
            txtSuffix.Text = .suffix
            SetDate(dtDOB, .dob)
            txtSSN.Text = .ssn
            txtDLNumber.Text = .dlNumber
            ' A state missing from State.List is appended to the list rather than lost.
            SelectText(ddlDLState, .dlState)
            txtDLClass.Text = .dlClass
            SetDate(dtDLExpire, .dlExpire)
            chkH.Checked = .h
            chkN.Checked = .n
            chkP.Checked = .p
            SetDate(dtHireDate, .hireDate)
            chkTerminated.Checked = .terminated
            SetDate(dtTermDate, .termDate)
            chkPreQual.Checked = .preQual
            chkFollowUp.Checked = .FollowUpTestingProgram
            SetDate(dtMCExpire, .mcExpire)
            SetDate(dtMVRExpire, .mvrExpire)
            SetDate(dtCOVExpire, .covExpire)
            SetDate(dtAnnualDashExpire, .annualDashExpire)
        End With
        ' TextChanged fires only when the text actually changes, so loading an empty name into an
        ' already empty box would raise nothing. These explicit calls make the validator and
        ' onValidation reflect the driver just loaded.
        required_TextChanged(txtFirstName, EventArgs.Empty)
        required_TextChanged(txtLastName, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes every field back into _driver. Unchecked dates become NullDate, and the blank state
    ''' item becomes an empty string.
    ''' </summary>
    Public Sub GetUserEdits()
        With _driver
            .firstName = txtFirstName.Text
            .middleName = txtMiddleName.Text
            .lastName = txtLastName.Text
            .suffix = txtSuffix.Text
            .dob = GetDate(dtDOB)
            .ssn = txtSSN.Text
            .dlNumber = txtDLNumber.Text
            .dlState = ddlDLState.Text
            .dlClass = txtDLClass.Text
            .dlExpire = GetDate(dtDLExpire)
            .h = chkH.Checked
            .n = chkN.Checked
            .p = chkP.Checked
            .hireDate = GetDate(dtHireDate)
            .terminated = chkTerminated.Checked
            ' Term Date is saved as shown whether or not Terminated is checked; the code ties
            ' neither one to the other.
            .termDate = GetDate(dtTermDate)
            .preQual = chkPreQual.Checked
            .FollowUpTestingProgram = chkFollowUp.Checked
            .mcExpire = GetDate(dtMCExpire)
            .mvrExpire = GetDate(dtMVRExpire)
            .covExpire = GetDate(dtCOVExpire)
            .annualDashExpire = GetDate(dtAnnualDashExpire)
        End With
    End Sub

    ''' <summary>
    ''' Whitespace-only text counts as empty. For example, a last name of "  " gets "required",
    ''' while "Ann" gets Nothing. onValidation then receives the negation of validator.HasErrors().
    ''' </summary>
    Private Sub required_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged, txtLastName.TextChanged
        Dim box = DirectCast(sender, TextBox)
        validator.SetError(box, If(box.Text.Trim().Length = 0, "required", Nothing))
        If onValidation IsNot Nothing Then onValidation.Invoke(Not validator.HasErrors())
    End Sub
End Class

''' <summary>Address, phones and e-mail.</summary>
Public Class DriverEntry_ContactInfo
    Inherits DriverEntryTab

    ''' <summary>
    ''' Each box maps to one Driver contact field by name, both in SetValues and in GetUserEdits.
    ''' </summary>
    Friend txtAddress1 As New TextBox
    Friend txtAddress2 As New TextBox
    Friend txtCity As New TextBox
    Friend ddlState As ComboBox = NewList(Logic.State.List())
    Friend txtZip As New TextBox
    Friend txtPhone1 As New TextBox
    Friend txtPhone2 As New TextBox
    Friend txtEmail As New TextBox

    ''' <summary>
    ''' Address, city, state and zip go in column 0; the phones and e-mail go in column 1.
    ''' </summary>
    Sub New()
        AddField("Address", txtAddress1, 0, 0, 250)
        AddField("", txtAddress2, 0, 1, 250)
        AddField("City", txtCity, 0, 2)
        AddField("State", ddlState, 0, 3, 80)
        AddField("Zip", txtZip, 0, 4, 100)
        AddField("Phone", txtPhone1, 1, 0, 150)
        AddField("Phone 2", txtPhone2, 1, 1, 150)
        AddField("E-mail", txtEmail, 1, 2, 200)
    End Sub

    ''' <summary>
    ''' SelectText keeps a state that is not in the list by appending it.
    ''' </summary>
    Public Overrides Sub SetValues(driver As Logic.Driver)
        _driver = driver
        txtAddress1.Text = driver.address1
        txtAddress2.Text = driver.address2
        txtCity.Text = driver.city
        SelectText(ddlState, driver.state)
        txtZip.Text = driver.zip
        txtPhone1.Text = driver.phone1
        txtPhone2.Text = driver.phone2
        txtEmail.Text = driver.email
    End Sub

    ''' <summary>
    ''' The state is read through Text, so choosing the blank item saves an empty string.
    ''' </summary>
    Public Sub GetUserEdits()
        _driver.address1 = txtAddress1.Text
        _driver.address2 = txtAddress2.Text
        _driver.city = txtCity.Text
        _driver.state = ddlState.Text
        _driver.zip = txtZip.Text
        _driver.phone1 = txtPhone1.Text
        _driver.phone2 = txtPhone2.Text
        _driver.email = txtEmail.Text
    End Sub
End Class

''' <summary>The driver's notes (Driver.Notes): DriverEntry asks this tab for no edits, so each change goes into the
''' Driver at once and is saved with it.</summary>
Public Class DriverEntry_Notes
    Inherits DriverEntryTab

    ''' <summary>
    ''' MaxLength limits only what the user types, not text that SetValues assigns from code.
    ''' </summary>
    Friend WithEvents txtNotes As New TextBox With {.Multiline = True, .MaxLength = 500, .ScrollBars = ScrollBars.Vertical, .Location = New Point(12, 12), .Size = New Size(600, 300)}

    Sub New()
        Controls.Add(txtNotes)
    End Sub

    Public Overrides Sub SetValues(driver As Logic.Driver)
        ' _driver is set before Text on purpose. The TextChanged this assignment raises then
        ' writes into the driver being loaded; in the other order, loading a second driver would
        ' copy its notes into the first one.
        _driver = driver
        txtNotes.Text = driver.notes
    End Sub

    ''' <summary>
    ''' The guard skips changes made before any SetValues call, while _driver is still Nothing.
    ''' </summary>
    Private Sub txtNotes_TextChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged
        If _driver IsNot Nothing Then _driver.notes = txtNotes.Text
    End Sub
End Class

''' <summary>Who entered and last edited the driver, and the field changes logged for it (EditLog, Item 'Driver').</summary>
Public Class DriverEntry_EditHistory
    Inherits DriverEntryTab

    Friend txtEntered As New TextBox With {.ReadOnly = True}
    Friend txtEdited As New TextBox With {.ReadOnly = True}
    ''' <summary>
    ''' The anchors make the grid grow and shrink with the tab, while the two boxes above keep their
    ''' place.
    ''' </summary>
    Friend gvHistory As New DataGridView With {.Location = New Point(12, 70), .Size = New Size(900, 440), .ReadOnly = True, .AllowUserToAddRows = False,
        .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    Sub New()
        AddField("Entered", txtEntered, 0, 0, 250)
        AddField("Last Edited", txtEdited, 0, 1, 250)
        For Each caption In {"Date", "By", "Field", "Old Value", "New Value"}
            ' Column names are the captions without spaces, so "Old Value" becomes "OldValue".
            gvHistory.Columns.Add(caption.Replace(" ", ""), caption)
        Next
        Controls.Add(gvHistory)
    End Sub

    Public Overrides Sub SetValues(driver As Logic.Driver)
        _driver = driver
        txtEntered.Text = driver.enteredBy & " " & Logic.DateExtensions.Format(driver.enteredDate, "MM/dd/yyyy h:mm tt")
        txtEdited.Text = driver.editedBy & " " & Logic.DateExtensions.Format(driver.editedDate, "MM/dd/yyyy h:mm tt")
        ' The grid is cleared before the id check, so a driver with id 0 shows an empty grid
        ' instead of the previous driver's rows.
        gvHistory.Rows.Clear()
        If driver.id = 0 Then Return
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' The query filters on Item 'Driver' and the driver's id, newest edit first; the id is
            ' passed as a parameter.
            Dim command As New SqlCommand("SELECT EditDate, EditBy, FieldName, OldValue, NewValue FROM EditLog WHERE Item='Driver' AND ItemID=@id ORDER BY EditDate DESC", connection)
            command.Parameters.AddWithValue("id", driver.id)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    ' Cells take the values as read, in the order of the column captions.
                    gvHistory.Rows.Add(reader(0), reader(1), reader(2), reader(3), reader(4))
                End While
            End Using
        End Using
    End Sub
End Class

''' <summary>The driver's pre-qualification: when it was requested, the status and note of each step and the overall
''' status. Enabled only while the driver is PreQual (DriverEntry calls WantsEnabled as that box changes).</summary>
Public Class DriverEntry_DQP
    Inherits DriverEntryTab

    ''' <summary>
    ''' These names are the keys of ddlStatus and txtNote and set the row order. SetValues and
    ''' GetUserEdits use the same strings literally, so renaming a step means changing it in all
    ''' three places.
    ''' </summary>
    Private Shared ReadOnly _steps As String() = {"Initial Review", "MVR", "PSP", "DACH", "Drug Test", "CBC", "SPH"}
    'Statuses the code writes (DACH: the clearinghouse import; MVR: the MVR import); others are typed.
    Private Shared ReadOnly _dachStatuses As String() = {"Electronic Consent Requested", "Cancelled", "DACH Completed - Driver Prohibited", "DACH Completed - Driver Not Prohibited"}

    Friend dtRequestMade As DateTimePicker = NewDate()
    Friend ddlStatus As New Dictionary(Of String, ComboBox)
    Friend txtNote As New Dictionary(Of String, TextBox)
    ''' <summary>
    ''' DropDown style lets any status be typed, with these two offered as choices.
    ''' </summary>
    Friend ddlCompleteStatus As ComboBox = NewList({"Completed", "Completed - Do Not Send Email"}, ComboBoxStyle.DropDown)

    ''' <summary>
    ''' Row 0 holds Request Made. Step i goes on row i + 1, with its status in column 0 and its note
    ''' in column 1; for example, "MVR" (i = 1) lands on row 2 at y = 68. Complete goes on row 8.
    ''' Only DACH and MVR get preset statuses; the other steps offer just the blank item.
    ''' </summary>
    Sub New()
        AddField("Request Made", dtRequestMade, 0, 0, 130)
        For i = 0 To _steps.Length - 1
            Dim stepName = _steps(i)
            ' Every step uses DropDown style, so a stored status outside its list is shown as
            ' typed text rather than appended.
            ddlStatus(stepName) = NewList(If(stepName = "DACH", _dachStatuses, If(stepName = "MVR", {"Completed - Review Needed"}, New String() {})), ComboBoxStyle.DropDown)
            txtNote(stepName) = New TextBox
            AddField(stepName, ddlStatus(stepName), 0, i + 1, 250)
            AddField("Note", txtNote(stepName), 1, i + 1, 400)
        Next
        AddField("Complete", ddlCompleteStatus, 0, _steps.Length + 1, 250)
    End Sub

    ''' <summary>
    ''' Enables or disables the whole tab. A disabled tab still keeps its values, and GetUserEdits
    ''' still reads them.
    ''' </summary>
    Public Sub WantsEnabled(enabled As Boolean)
        Me.Enabled = enabled
    End Sub

    Public Overrides Sub SetValues(driver As Logic.Driver)
        _driver = driver
        With driver
            SetDate(dtRequestMade, .dpqRequestMade)
            _Set("Initial Review", .dpqInitialReviewStatus, .dpqInitialReviewNote)
            _Set("MVR", .dpqMVRStatus, .dpqMVRNote)
            _Set("PSP", .dpqPSPStatus, .dpqPSPNote)
            _Set("DACH", .dpqDACHStatus, .dpqDACHNote)
            _Set("Drug Test", .dpqDrugTestStatus, .dpqDrugTestNote)
            _Set("CBC", .dpqCBCStatus, .dpqCBCNote)
            ' The SPH step maps to the Driver fields ending in 3.
            _Set("SPH", .dpqSPHStatus3, .dpqSPHNote3)
            SelectText(ddlCompleteStatus, .dpqCompleteStatus)
        End With
        ' Enabled follows the loaded driver's preQual, so a driver who is not PreQual opens with
        ' the tab disabled.
        WantsEnabled(driver.preQual)
    End Sub

    Private Sub _Set(stepName As String, status As String, note As String)
        SelectText(ddlStatus(stepName), status)
        txtNote(stepName).Text = note
    End Sub

    ''' <summary>
    ''' Status and note text is saved as typed; the blank item saves an empty string.
    ''' </summary>
    Public Sub GetUserEdits()
        With _driver
            .dpqRequestMade = GetDate(dtRequestMade)
            .dpqInitialReviewStatus = ddlStatus("Initial Review").Text : .dpqInitialReviewNote = txtNote("Initial Review").Text
            .dpqMVRStatus = ddlStatus("MVR").Text : .dpqMVRNote = txtNote("MVR").Text
            .dpqPSPStatus = ddlStatus("PSP").Text : .dpqPSPNote = txtNote("PSP").Text
            .dpqDACHStatus = ddlStatus("DACH").Text : .dpqDACHNote = txtNote("DACH").Text
            .dpqDrugTestStatus = ddlStatus("Drug Test").Text : .dpqDrugTestNote = txtNote("Drug Test").Text
            .dpqCBCStatus = ddlStatus("CBC").Text : .dpqCBCNote = txtNote("CBC").Text
            .dpqSPHStatus3 = ddlStatus("SPH").Text : .dpqSPHNote3 = txtNote("SPH").Text
            .dpqCompleteStatus = ddlCompleteStatus.Text
        End With
    End Sub
End Class

''' <summary>The MVR reports received for the driver (SuperVision_MVRReport), newest first; shown to users with View MVR.</summary>
Public Class DriverEntry_MVRs
    Inherits DriverEntryTab

    ''' <summary>
    ''' Declared WithEvents so a double-click can open the report.
    ''' </summary>
    Friend WithEvents gvMVRs As New DataGridView With {.Location = New Point(12, 12), .Size = New Size(900, 500), .ReadOnly = True, .AllowUserToAddRows = False,
        .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    Sub New()
        For Each caption In {"ID", "Received", "Abstract Date", "State", "License", "Risk Points", "Source"}
            gvMVRs.Columns.Add(caption.Replace(" ", ""), caption)
        Next
        Controls.Add(gvMVRs)
    End Sub

    Public Overrides Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' Only the grid is hidden; SetValues still runs its query for users without View MVR.
        gvMVRs.Visible = permFunc("View MVR")
    End Sub

    Public Overrides Sub SetValues(driver As Logic.Driver)
        _driver = driver
        gvMVRs.Rows.Clear()
        ' A driver with id 0 skips the query and keeps the cleared grid.
        If driver.id = 0 Then Return
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' Ordering by id DESC puts the newest report first among those received on the same
            ' date.
            Dim command As New SqlCommand("SELECT id, receivedDate, AbstractDate, LicenseState, LicenseNumber, ClientRiskPoints, ReportSource FROM SuperVision_MVRReport WHERE driverId=@id ORDER BY receivedDate DESC, id DESC", connection)
            command.Parameters.AddWithValue("id", driver.id)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    gvMVRs.Rows.Add(reader(0), reader(1), reader(2), reader(3), reader(4), reader(5), reader(6))
                End While
            End Using
        End Using
    End Sub

    Private Sub gvMVRs_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvMVRs.CellDoubleClick
        ' A double-click on the header row gives RowIndex −1 and is ignored.
        If e.RowIndex < 0 Then Return
        Try
            Dim viewer = FormRegistry.Get("MVRViewer")
            CType(viewer, Form).ShowModal(Me.FindForm()) 'shown first: the viewer's report thread writes into the window once it is made
            ' The report id comes from cell 0, the ID column. A value that CInt cannot convert
            ' throws, and the Catch below handles it.
            viewer.LoadForReportId(CInt(gvMVRs.Rows(e.RowIndex).Cells(0).Value))
        Catch ex As Exception
            Me.HandleException("Error opening the MVR.", ex)
        End Try
    End Sub
End Class
