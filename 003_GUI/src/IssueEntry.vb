''' <summary>
''' An issue on a contract (entered by hand or by the automation server): category, priority, status, dates and the
''' description, which is required. Opened by the Search Navigator and the calendar.
''' </summary>
Public Class IssueEntry
    Inherits EntryForm

    ''' <summary>
    ''' The issue being edited. LoadById or LoadNew must set it before Save, which copies the form's
    ''' values into it.
    ''' </summary>
    Private _issue As Logic.Issue
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' ShowCheckBox lets a date be left unchecked. SetDate and GetDate move the value between the
    ''' picker and the issue.
    ''' </summary>
    Friend dtIssueDate As DateTimePicker = AddField("Issue Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend dtDueDate As DateTimePicker = AddField("Due Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend ddlCategory As ComboBox = AddField("Category", New ComboBox)
    Friend ddlPriority As ComboBox = AddField("Priority", New ComboBox)
    ''' <summary>
    ''' A DropDownList, so the status can only be one of the listed values, Open or Closed.
    ''' </summary>
    Friend ddlStatus As ComboBox = AddField("Status", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtItem As TextBox = AddField("Item", New TextBox With {.ReadOnly = True})
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 100)

    Sub New()
        Me.Text = "Issue Entry"
        ddlCategory.Items.AddRange({"Accident", "Driver", "Registration Doc", "Roadside Inspection", "Safety Score", "Vehicle"})
        ddlPriority.Items.AddRange({"High", "Medium", "Low"})
        ddlStatus.Items.AddRange({"Open", "Closed"})
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(issueId As Integer)
        _issue = New Logic.Issue(issueId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        ' A new issue starts dated today with status Open, tied to the given contract.
        _issue = New Logic.Issue With {.contractID = contractId, .issueDate = Date.Today, .status = "Open"}
        _FillData()
    End Sub

    Private Sub _FillData()
        SetDate(dtIssueDate, _issue.issueDate)
        SetDate(dtDueDate, _issue.dueDate)
        ddlCategory.Text = _issue.category
        ddlPriority.Text = _issue.priority
        ' Any stored status other than Closed is shown as Open.
        ddlStatus.SelectedItem = If(_issue.status = "Closed", "Closed", "Open")
        txtItem.Text = _issue.itemDesc
        txtDescription.Text = _issue.description
        ' Clearing validation and resetting the monitor after filling makes the loaded values the
        ' unedited baseline.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while the description is empty.</summary>
    Public Function Save() As Boolean
        ' Require marks the description box and stops the save when it holds only blanks; nothing
        ' below runs in that case.
        If Not Require(txtDescription, txtDescription.Text.Trim.Length > 0) Then Return False
        Try
            _issue.issueDate = GetDate(dtIssueDate)
            _issue.dueDate = GetDate(dtDueDate)
            _issue.category = ddlCategory.Text
            _issue.priority = ddlPriority.Text
            ' The item box is read-only and is never copied back into the issue.
            _issue.status = CStr(ddlStatus.SelectedItem)
            _issue.description = txtDescription.Text
            _issue.Save(Logic.User.current.username)
            ' Reached only after the issue's own Save returns without throwing, so the save signal
            ' follows a completed write.
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving issue.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
