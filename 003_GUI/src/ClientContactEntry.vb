' Lets a user enter or edit one client contact and its task line items, and save them to the
' database. A caller first runs one of the Load methods, which builds a CustomerContact and pushes
' it into the two tab panels through _FillData. Saving reads the panels back into the contact and
' saves it. It then inserts or updates each task grid row in CustomerContactTask and deletes the
' removed rows, and it may also add a scheduled follow-up contact. After a save the form reloads
' the contact by ID and passes the collected task updates to onChange.
Imports System.Data.SqlClient
Imports Logic
Public Class ClientContactEntry
    ''' <summary>
    ''' Shared fields, so they hold the contract and contact ID from whichever instance ran
    ''' _FillData last, not per form.
    ''' </summary>
    Public Shared _ContractId As Long
    Public Shared _ContactId As Long
    ''' <summary>
    ''' Called only after a successful save, with the categories collected by the task tab, and that
    ''' set is cleared afterwards.
    ''' </summary>
    Public Property onChange As OnChangeDelegate
    Delegate Sub OnChangeDelegate(UpdatedCategories As HashSet(Of String))

    ''' <summary>
    ''' Stays Nothing until a Load method runs, and the New, Print and Save handlers all dereference
    ''' it, so a Load call must come first.
    ''' </summary>
    Dim _contact As CustomerContact
    Private _monitor As SaveMonitor

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If DesignMode Or LicenseManager.UsageMode = LicenseUsageMode.Designtime Then Exit Sub

        ' Each validity change from the contact tab sets or clears the validator error on that
        ' tab, and the Save button follows the validator's overall state.
        tabContactInfo_Contents.onValidChanged = Sub(isValid As Boolean)
                                                     validator.SetError(tabContactInfo, If(isValid, Nothing, "required"))
                                                     btnSave.Enabled = Not validator.HasErrors()
                                                 End Sub
        ' This can close the form, since it runs inside the constructor before any Load call.
        UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc)

        _monitor = New SaveMonitor(Me, Nothing)

    End Sub
    ''<summary>Load the form with the existing Client Contact with the given ID</summary>
    Public Sub LoadById(contactId As Integer)
        _contact = New CustomerContact(contactId)
        _FillData()
    End Sub
    ''<summary>Load the form with a new Client Contact for the given Contract</summary>
    Public Sub LoadNew(contractId As Integer)
        _contact = New CustomerContact
        _contact.contractID = contractId
        _FillData()
    End Sub
    ''<summary>Load the form with a new Client Contact for the given Contract with the given type</summary>
    Public Sub LoadQuick(contractId As Integer, contactType As String, Optional loadShort As Boolean = False)
        ' For a quick compliance check the start equals the end, giving a zero-length contact; any
        ' other type starts five minutes earlier, so an end of 10:30 gives a start of 10:25.
        _contact = New CustomerContact With {.contractID = contractId,
                                             .endTime = Now(),
                                             .startTime = If(contactType = "QuickComplianceCheckTask", .endTime, DateAdd("n", -5, .endTime))}

        Using conn = New SqlConnection(ConnectionString)
            conn.Open()
            ' The contact type string becomes a column name, with any "]" doubled so it stays
            ' inside the brackets, and the first type flagged 1 in that column is used.
            Dim cmd = New SqlCommand("SELECT TOP 1 ID FROM CustomerContactType WHERE [" & contactType.Replace("]", "]]") & "]=1", conn)
            _contact.contactTypeID = Logic.Conversion.ToInteger(cmd.ExecuteScalar())
        End Using
        _FillData()
    End Sub
    Public Sub LoadQuickEmail(contractId As Integer)
        LoadQuick(contractId, "QuickEmailTask")
    End Sub
    Public Sub LoadQuickMvr(contractId As Integer)
        LoadQuick(contractId, "QuickMVRTask")
    End Sub
    Public Sub LoadQuickPhone(contractId As Integer)
        LoadQuick(contractId, "QuickPhoneTask")
    End Sub

    Public Sub LoadQuickCCheck(contractId As Integer)
        LoadQuick(contractId, "QuickComplianceCheckTask")
        ' This runs after LoadQuick, so the short description is loaded after _FillData has
        ' already set the panel values.
        tabContactInfo_Contents.LoadShortDescription()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Client Contact Entry/Edit") Then
            ' If no window handle exists yet, the form is still being built, so closing waits
            ' until the form is first shown.
            If IsHandleCreated Then Me.Close() Else AddHandler Me.Shown, Sub(s, ev) Me.Close()
            Exit Sub
        End If
        tabContactInfo_Contents.UpdatePerPermissions(permFunc)
        tabTaskInfo_Contents.UpdatePerPermissions(permFunc)
    End Sub

    Private Sub Me_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' If either tab has unsaved edits, the user is asked, and answering no cancels the close
        ' and keeps the form open.
        If tabContactInfo_Contents.hasChanged = True Or tabTaskInfo_Contents.hasChanged = True Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the contact.  Do you want to close without saving?", Nothing)
            If YesNoPrompt.choice = False Then
                e.Cancel = True
            End If
        End If
    End Sub

#Region "Menu Strip"
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' A new contact keeps the current contract.
        LoadNew(_contact.contractID)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim proc = New ReportingClass.ReportProcessQueue()
        proc.SetReport_Name("ContactDetailReport")
        proc.SetReport_Setup(JR.CAMSReportingSetup)
        proc.SetReport_CurrentUser(User.current.username)
        proc.SetReport_DataID(_contact.id)
        proc.SetReport_Preview(True)
        proc.SetReport_ReturnObjectType(2)
        proc.ProcessReport()
        proc.MdiParent = MDI
        proc.Show()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If validator.HasErrors() Then Return
        Try
            ' This only warns; the save still goes ahead when nothing billable is entered.
            If _IsHourly() AndAlso Not _IsSomethingBilled() Then
                MessageInformation.ShowDialog("Nothing Billable", "This client is billed hourly and you have not entered anything to be billed.")
            End If
            ' An equal start and end passes this check, and only a start later than the end blocks
            ' the save.
            If Not (tabContactInfo_Contents.dtStart.Value > tabContactInfo_Contents.dtEnd.Value) Then
                ' Spans of 24 hours or more only trigger a warning; they are still saved.
                If DateDiff(DateInterval.Hour, tabContactInfo_Contents.dtStart.Value, tabContactInfo_Contents.dtEnd.Value) >= 24 Then
                    MessageInformation.ShowDialog("Billable Time", "You have entered time in excess of 24 hours.")
                End If
                _Save()
                _monitor.SignalSave(btnSave)
                ' Reloading from the database refreshes both panels with the saved state,
                ' including the row IDs that _Save wrote back.
                LoadById(_contact.id)
                '//reload the task information in case new task comments were added
                If onChange IsNot Nothing Then
                    ' The task updates are cleared only when a subscriber exists, so without one
                    ' they keep accumulating across saves.
                    onChange.Invoke(tabTaskInfo_Contents.taskUpdates)
                    tabTaskInfo_Contents.taskUpdates.Clear()
                End If
            Else
                MessageInformation.ShowDialog("Invalid Start/End Times", "The Start Time cannot be later than the end time.")
            End If

        Catch ex As Exception
            Me.HandleException("Error Saving Client Contact", ex)
        End Try


    End Sub
#End Region

    Private Sub _FillData()
        tabContactInfo_Contents.SetValues(_contact)
        tabTaskInfo_Contents.SetValues(_contact)

        ' An ID of 0 marks an unsaved contact, which cannot be printed by ID or used as the base
        ' for New.
        Dim isNew = _contact.id = 0
        btnNew.Enabled = Not isNew
        btnPrint.Enabled = Not isNew

        _ContractId = _contact.contractID
        _ContactId = _contact.id
    End Sub

    Private Function _IsHourly() As Boolean
        ' Exact text match, so any other casing or value counts as not hourly.
        Return tabContactInfo_Contents.txtHourly.Text = "YES"
    End Function
    Private Function _IsSomethingBilled() As Boolean
        For Each dr As DataGridViewRow In tabTaskInfo_Contents.gvTasks.Rows
            ' CDbl of an empty cell gives 0, so one row with a nonzero quantity is enough to count
            ' as billed.
            If CDbl(dr.Cells("colQty").Value) <> 0 Then Return True
        Next
        Return False

    End Function

    Private Sub _Save()
        Dim contactInfo = tabContactInfo_Contents
        _contact.employeeID = contactInfo.ddlEmployee.SelectedId
        _contact.startTime = contactInfo.dtStart.Value
        _contact.endTime = contactInfo.dtEnd.Value
        ' A NaN travel time, such as an empty field, is stored as 0.
        _contact.travelTime = If(Double.IsNaN(contactInfo.txtTravelTime.Value), 0, contactInfo.txtTravelTime.Value)
        _contact.contactTypeID = contactInfo.ddlType.SelectedId
        _contact.shortDescription = contactInfo.txtShortDescription.Text
        _contact.description = contactInfo.txtDescription.Text
        _contact.location = contactInfo.txtLocation.Text
        _contact.status = contactInfo.ddlStatus.Text
        ' The contact is saved before the tasks because each task row uses _contact.id as its
        ' ContactID.
        _contact.Save()
        ' All task inserts, updates and deletes share this one open connection.
        Using conn = New SqlConnection(ConnectionString)
            conn.Open()

            For Each dr As DataGridViewRow In tabTaskInfo_Contents.gvTasks.Rows
                ' Skips the grid's blank entry row, which holds no task.
                If dr.IsNewRow Then Continue For

                Dim id As Integer = Logic.Conversion.ToInteger(dr.Cells("colId").Value)
                Dim price = Logic.Conversion.ToNullableDouble(dr.Cells("colPrice").Value)
                Dim category As String = dr.Cells("colCategory").Value
                Dim itmTsk = New SqlCommand("", conn)
                ' Both the INSERT and the UPDATE get the full parameter set, though only the
                ' UPDATE uses @id.
                itmTsk.Parameters.AddWithValue("id", id)
                itmTsk.Parameters.AddWithValue("contactId", _contact.id)
                itmTsk.Parameters.AddWithValue("taskId", dr.Cells("colTaskId").Value)
                itmTsk.Parameters.AddWithValue("qty", dr.Cells("colQty").Value)
                itmTsk.Parameters.AddWithValue("category", category)
                itmTsk.Parameters.AddWithValue("itemDesc", dr.Cells("colItem").Value)
                itmTsk.Parameters.AddWithValue("notes", dr.Cells("colNotes").Value)
                itmTsk.Parameters.AddWithValue("complete", dr.Cells("colComplete").Value)
                ' An empty or non-numeric price is written as a database null.
                itmTsk.Parameters.AddWithValue("price", If(price.HasValue, price, DBNull.Value))
                itmTsk.Parameters.AddWithValue("mvrState", dr.Cells("colMvrState").Value)
                itmTsk.Parameters.AddWithValue("itemId", dr.Cells("colItemId").Value)
                itmTsk.Parameters.AddWithValue("mvrStateType", dr.Cells("colMvrStateType").Value)
                ' Rows with ID 0 are inserted, and the new identity is written back into colId, so
                ' a second save updates the row instead of inserting it again.
                If id = 0 Then
                    itmTsk.CommandText = "
                        INSERT INTO CustomerContactTask (ContactID,TaskID,Qty,Category,ItemDesc,Notes,Complete,Price,MVRState, ItemId,MVRStateType)
                        VALUES (@contactId,@taskId,@qty,@category,@itemDesc,@notes,@complete,@price,@mvrState, @itemId,@MVRStateType);
                        SELECT @@IDENTITY;"

                    dr.Cells("colId").Value = itmTsk.ExecuteScalar
                Else
                    itmTsk.CommandText = "
                        UPDATE CustomerContactTask SET ContactID=@contactId,TaskID=@taskId,Qty=@qty,Category=@category,ItemDesc=@itemDesc,
                            Notes=@notes,Complete=@complete,Price=@price,MVRState=@mvrState,ItemId=@itemId,MVRStateType=@MVRStateType
                        WHERE ID=@id;"
                    itmTsk.ExecuteNonQuery()
                End If
            Next

            ' Removed rows are deleted by ID, and the list is then cleared so the same deletes are
            ' not repeated on the next save.
            For Each id In tabTaskInfo_Contents._taskDeletions
                Dim cmd = New SqlCommand("DELETE FROM CustomerContactTask WHERE ID=@id", conn)
                cmd.Parameters.AddWithValue("id", id)
                cmd.ExecuteNonQuery()
            Next
            tabTaskInfo_Contents._taskDeletions.Clear()
        End Using

        If tabContactInfo_Contents.chkComplianceScheduled.Checked Then
            Dim checkdt = tabContactInfo_Contents.dtComplianceCheck.Value
            ' Removes the time part of the chosen date, and then adds the contact's own clock
            ' times. For example, a contact from 14:30 to 15:15 gives a follow-up from 14:30 to
            ' 15:15 on the chosen day, without seconds.
            checkdt = New Date(checkdt.Year, checkdt.Month, checkdt.Day)
            Dim checkContact = New CustomerContact With {.contractID = _contact.contractID,
                                                         .employeeID = _contact.employeeID,
                                                         .startTime = checkdt.AddHours(_contact.startTime.Hour).AddMinutes(_contact.startTime.Minute),
                                                         .endTime = checkdt.AddHours(_contact.endTime.Hour).AddMinutes(_contact.endTime.Minute),
                                                         .travelTime = 0,
                                                         .contactTypeID = 7,
                                                         .shortDescription = "SCHEDULED",
                                                         .description = "SCHEDULED",
                                                         .location = "",
                                                         .status = "Open"}
            checkContact.Save()
        End If
    End Sub

    Private Sub ClientContactEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
