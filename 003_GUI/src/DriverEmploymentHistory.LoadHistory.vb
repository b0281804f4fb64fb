Imports Logic

'The C# half of DriverEmploymentHistory (002_GUI/src/DriverEmploymentHistory.cs), translated to VB so that the class is
'built in one language; its handlers are joined to the designer's controls with Handles clauses.
Partial Public Class DriverEmploymentHistory
    Inherits System.Windows.Forms.Form

    Public Sub LoadEmploymentHistory(ID As String)
        Dim sqlCommand As New SqlCommand()
        Dim sqlDataReader As SqlDataReader
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        ' Despite the names, driverWAID and docSigID hold the signature ids read from the
        ' history row, not driver ids.
        Dim driverWAID As Long = 0
        Dim docSigID As Long = 0
        ' Holds the driver's WebAppID; the query maps a null to 0, so this is 0 when the
        ' driver has no web app link or no Driver row joins.
        Dim driverWAID2 As Long = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            sqlCommand.Connection = sqlConnection
            sqlConnection.Open()
            ClearForm()
            ' Set before any combo is filled so cmbEmployer_SelectedIndexChanged does not pull
            ' employer data over the values stored in this history row while the row is being read.
            LoadingHistory = True
            sqlCommand.CommandText = "SELECT DriverEmploymentHistory.*,ISNULL(Driver.webAppID,0) AS WebAppID,Driver.ContractID,Driver.LastName " &
                                     "FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID " &
                                     "WHERE DriverEmploymentHistory.ID=@ID"
            sqlCommand.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = ID
            sqlDataReader = sqlCommand.ExecuteReader()
            ' No row for the ID leaves the form as ClearForm left it, with both signature
            ' combos emptied and NotSaved reset.
            If sqlDataReader.Read() Then
                ' CLng throws on DBNull, so the ContractID and LastName that the left join leaves null
                ' are checked first; a history row whose DriverID has no matching Driver still loads here.
                DriverID = CLng(sqlDataReader("DriverID"))
                driverWAID2 = CLng(sqlDataReader("WebAppID"))
                ContractID = If(IsDBNull(sqlDataReader("ContractID")), 0L, CLng(sqlDataReader("ContractID")))
                DriverLastName = sqlDataReader("LastName").ToString()
                txtID.Text = CStr(sqlDataReader("ID"))
                If IsDBNull(sqlDataReader("EmployerID")) Then
                    cmbEmployer.SelectedIndex = -1
                Else
                    JR.LoadItemInCombo(cmbEmployer, CStr(sqlDataReader("EmployerID")), True)
                End If
                txtDBAName.Text = CStr(sqlDataReader("CompanyName"))
                txtAddress1.Text = CStr(sqlDataReader("Address"))
                txtCity.Text = CStr(sqlDataReader("City"))
                cmbState.Text = CStr(sqlDataReader("State"))
                txtZip.Text = CStr(sqlDataReader("Zip"))
                txtPhone1.Text = CStr(sqlDataReader("Phone"))
                txtFax.Text = CStr(sqlDataReader("Fax"))
                txtContact.Text = CStr(sqlDataReader("ContactName"))
                ' Null dates leave the picker at whatever ClearForm set, since a DateTimePicker
                ' cannot hold no value.
                If Not IsDBNull(sqlDataReader("EmployedFrom")) Then
                    ' Setting dtFrom and then dtTo fires their ValueChanged handlers, which recompute
                    ' txtMonths; the stored TotalMonths below is written afterwards so the saved figure wins.
                    dtFrom.Value = CDate(sqlDataReader("EmployedFrom"))
                End If
                If Not IsDBNull(sqlDataReader("EmployedTo")) Then dtTo.Value = CDate(sqlDataReader("EmployedTo"))
                If Not IsDBNull(sqlDataReader("TotalMonths")) Then txtMonths.Text = CStr(sqlDataReader("TotalMonths"))
                If Not IsDBNull(sqlDataReader("PositionHeld")) Then txtPosition.Text = CStr(sqlDataReader("PositionHeld"))
                If Not IsDBNull(sqlDataReader("WasSubjectToFMCSR")) Then cmbFMCSR.Text = CStr(IIf(CBool(sqlDataReader("WasSubjectToFMCSR")), "Yes", "No"))
                If Not IsDBNull(sqlDataReader("WasSafetySensitive")) Then cmbSafetySensitive.Text = CStr(IIf(CBool(sqlDataReader("WasSafetySensitive")), "Yes", "No"))
                If Not IsDBNull(sqlDataReader("ReasonForLeaving")) Then cmbReasonForLeaving.Text = CStr(sqlDataReader("ReasonForLeaving"))
                If Not IsDBNull(sqlDataReader("LeavingExplanation")) Then txtReasonForLeaving.Text = CStr(sqlDataReader("LeavingExplanation"))
                If Not IsDBNull(sqlDataReader("FirstAttemptMade")) Then chkFirstAttempt.Checked = CBool(sqlDataReader("FirstAttemptMade"))
                If Not IsDBNull(sqlDataReader("FirstAttemptMethod")) Then cmbFirstAttemptMethod.Text = CStr(sqlDataReader("FirstAttemptMethod"))
                If Not IsDBNull(sqlDataReader("FirstAttemptMethodOther")) Then txtFirstAttemptOther.Text = CStr(sqlDataReader("FirstAttemptMethodOther"))
                If Not IsDBNull(sqlDataReader("FirstAttemptDate")) Then dtFirstAttempt.Value = CDate(sqlDataReader("FirstAttemptDate"))
                If Not IsDBNull(sqlDataReader("FirstAttemptRemarks")) Then txtFirstAttemptRemarks.Text = CStr(sqlDataReader("FirstAttemptRemarks"))
                If Not IsDBNull(sqlDataReader("FinalAttemptMade")) Then chkFinalAttempt.Checked = CBool(sqlDataReader("FinalAttemptMade"))
                If Not IsDBNull(sqlDataReader("FinalAttemptMethod")) Then cmbFinalAttemptMethod.Text = CStr(sqlDataReader("FinalAttemptMethod"))
                If Not IsDBNull(sqlDataReader("FinalAttemptMethodOther")) Then txtFinalAttemptOther.Text = CStr(sqlDataReader("FinalAttemptMethodOther"))
                If Not IsDBNull(sqlDataReader("FinalAttemptDate")) Then dtFinalAttempt.Value = CDate(sqlDataReader("FinalAttemptDate"))
                If Not IsDBNull(sqlDataReader("FinalAttemptRemarks")) Then txtFinalAttemptRemarks.Text = CStr(sqlDataReader("FinalAttemptRemarks"))
                If Not IsDBNull(sqlDataReader("ResultReceived")) Then chkResultReceived.Checked = CBool(sqlDataReader("ResultReceived"))
                If Not IsDBNull(sqlDataReader("ResultReceivedDate")) Then dtResultDate.Value = CDate(sqlDataReader("ResultReceivedDate"))
                If Not IsDBNull(sqlDataReader("ResultReceivedMethod")) Then cmbResultMethod.Text = CStr(sqlDataReader("ResultReceivedMethod"))
                ' The Yes/No columns may hold "1"/"0" or "Yes"/"No", so both spellings are matched with a
                ' case-sensitive compare; any other non-null value clears the combo instead of leaving an earlier value.
                _SetYesNo(cmbResult1, sqlDataReader("ResultDateCorrect"))
                If Not IsDBNull(sqlDataReader("ResultDateComment")) Then txtResult1.Text = CStr(sqlDataReader("ResultDateComment"))
                _SetYesNo(cmbResult2, sqlDataReader("ResultDriverCommercialVehicle"))
                _SetYesNo(cmbResult3, sqlDataReader("ResultWasSafe"))
                _SetYesNo(cmbResult4, sqlDataReader("ResultAccidents"))
                If Not IsDBNull(sqlDataReader("ResultReasonLeaving")) Then cmbResult5.Text = CStr(sqlDataReader("ResultReasonLeaving"))
                _SetYesNo(cmbResult6, sqlDataReader("ResultPositiveControlledSubstance"))
                _SetYesNo(cmbResult7, sqlDataReader("ResultAlcohol"))
                _SetYesNo(cmbResult8, sqlDataReader("ResultRefusedTest"))
                If Not IsDBNull(sqlDataReader("ResultRehab")) Then cmbResult9.Text = CStr(sqlDataReader("ResultRehab"))
                _SetYesNo(cmbResult10, sqlDataReader("ResultViolatePolicy"))
                If Not IsDBNull(sqlDataReader("ResultComments")) Then txtResultComment.Text = CStr(sqlDataReader("ResultComments"))
                If Not IsDBNull(sqlDataReader("ResultName")) Then txtResultName.Text = CStr(sqlDataReader("ResultName"))
                If Not IsDBNull(sqlDataReader("ResultTitle")) Then txtResultTitle.Text = CStr(sqlDataReader("ResultTitle"))
                ' & turns a DBNull into an empty string, so a missing user or date shows as " - " with a
                ' blank side instead of throwing.
                txtEnteredBy.Text = sqlDataReader("EnteredBy") & " - " & sqlDataReader("EnteredDate")
                txtEditedBy.Text = sqlDataReader("EditedBy") & " - " & sqlDataReader("EditedDate")
                If Not IsDBNull(sqlDataReader("RecSource")) Then
                    txtSource.Text = CStr(sqlDataReader("RecSource"))
                Else
                    txtSource.Text = ""
                End If
                If Not IsDBNull(sqlDataReader("webAppEmpHistoryID")) Then
                    txtappID.Text = CStr(JR.GetValue(CStr(sqlDataReader("webAppEmpHistoryID"))))
                Else
                    txtappID.Text = ""
                End If
                If Not IsDBNull(sqlDataReader("webAppSafetyHistoryReleaseSignatureID")) Then driverWAID = CLng(sqlDataReader("webAppSafetyHistoryReleaseSignatureID"))
                If Not IsDBNull(sqlDataReader("docSafetyHistoryReleaseID")) Then docSigID = CLng(sqlDataReader("docSafetyHistoryReleaseID"))
            End If
            sqlDataReader.Close()
            ' The signature lists are loaded only after the reader is closed, because the same
            ' connection cannot run a second command while a reader is open on it.
            LoadWepAppSigs(driverWAID2)
            LoadDocSigs(DriverID)
            ' Zero means the history row held no signature id, or a null one; the combo is then left
            ' with no selection rather than the first item.
            If driverWAID > 0 Then
                JR.LoadItemInCombo(cmbWebAppSig, CStr(driverWAID), True)
            Else
                cmbWebAppSig.SelectedIndex = -1
            End If
            If docSigID > 0 Then
                JR.LoadItemInCombo(cmbDocSig, CStr(docSigID), True)
            Else
                cmbDocSig.SelectedIndex = -1
            End If
            ' Cleared only after every control is filled; the employer lookup below then runs once,
            ' on purpose, so the employer's extra fields (title, second address, email and so on) are shown.
            LoadingHistory = False
            If Not cmbEmployer.SelectedIndex < 0 Then
                ' This replaces the company name, address, phone, fax and contact just read from the
                ' history row with the current Employer row, so the stored snapshot is not what ends up
                ' displayed when an employer is linked.
                LoadEmployerInfo(DirectCast(cmbEmployer.SelectedItem, ListItem).Value.ToString())
            End If
            ' Reset last because filling the controls above may raise change events that mark the form as edited.
            NotSaved = False
            Cursor.Current = Cursors.Default
            cmbEmployer.Focus()
        Catch ex As Exception
            Me.HandleException("Error opening driver employment history: " & ID, ex)
        Finally
            ' The connection is closed on both success and failure; the reader is only closed on the
            ' success path, which is fine because closing the connection ends it too.
            sqlConnection.Close()
            LoadingHistory = False
        End Try
    End Sub

    'The C# repeated this block for each Yes/No result column.
    Private Sub _SetYesNo(cmb As ComboBox, value As Object)
        If IsDBNull(value) Then Return
        If value = "1" Or value = "Yes" Then
            cmb.Text = "Yes"
        ElseIf value = "0" Or value = "No" Then
            cmb.Text = "No"
        Else
            cmb.Text = ""
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The question is asked before anything else, so a "No" leaves the form untouched.
        Dim dialogResult As DialogResult = MessageBox.Show("Are you sure you want to permanently delete the selected Item? This cannot be undone.", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Dim sqlCommand As New SqlCommand()
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        If dialogResult <> DialogResult.Yes Then Return
        ' An empty ID means the entry was never saved, so there is no row to delete and only the form is cleared.
        If txtID.Text <> "" Then
            Try
                Cursor.Current = Cursors.WaitCursor
                sqlCommand.Connection = sqlConnection
                sqlConnection.Open()
                sqlCommand.CommandText = "DELETE FROM DriverEmploymentHistory WHERE ID=@ID;"
                ' The text is converted to bigint by SqlClient when the command runs; non-numeric text
                ' fails there and is shown by the Catch below.
                sqlCommand.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = txtID.Text
                sqlCommand.ExecuteNonQuery()
                ClearForm()
                Cursor.Current = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            Finally
                sqlConnection.Close()
            End Try
        Else
            ClearForm()
        End If
    End Sub

    Private Sub DriverEmploymentHistory_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim dialogResult As DialogResult = DialogResult.No
        If NotSaved Then
            ' MsgBox results share values with DialogResult (Yes, No, Cancel), which makes the cast valid.
            dialogResult = CType(MsgBox("You have not saved your changes, would you like to save them now?", MsgBoxStyle.YesNoCancel, "Item Not Saved"), DialogResult)
        End If
        If dialogResult = DialogResult.Yes Then
            ' Closing is cancelled when the user chooses to save, so the form stays open after SaveItem
            ' runs and must be closed again.
            e.Cancel = True
            SaveItem()
        ElseIf dialogResult = DialogResult.No Then
        Else
            ' Cancel, or closing the box, keeps the form open with the edits intact.
            e.Cancel = True
        End If
    End Sub

    Private Sub DriverEmploymentHistory_Load(sender As Object, e As EventArgs) Handles Me.Load
        Left = 0
        Top = 0
        UpdatePerPermissions(User.current.GeneratePermissionFunc())
        LoadEmployers()
        LoadStates()
        cmbEmployer.Focus()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' Users without this permission have the form closed during Load, before the employer and
        ' state lists are filled.
        If Not permFunc("Driver Employment History Add/Edit") Then Close()
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' DateDiff by month counts calendar-month boundaries crossed, not whole months: 31 Jan to 1 Feb
        ' gives 1, and an end before the start gives a negative number.
        txtMonths.Text = CStr(DateDiff(DateInterval.Month, dtFrom.Value, dtTo.Value))
    End Sub

    Private Sub dtTo_ValueChanged(sender As Object, e As EventArgs) Handles dtTo.ValueChanged
        txtMonths.Text = CStr(DateDiff(DateInterval.Month, dtFrom.Value, dtTo.Value))
    End Sub

    Private Sub cmbEmployer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEmployer.SelectedIndexChanged
        ' Skipped while a history row is loading, when nothing is selected, or when the selected item has
        ' an empty value, so the placeholder item never triggers a lookup.
        If Not LoadingHistory AndAlso Not cmbEmployer.SelectedIndex < 0 AndAlso DirectCast(cmbEmployer.SelectedItem, ListItem).Value.ToString() <> "" Then
            LoadEmployerInfo(DirectCast(cmbEmployer.SelectedItem, ListItem).Value.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Fills the contact fields from the Employer table. Title and Fax2 are kept as they were when null;
    ''' the other columns go through ToString, which turns DBNull into an empty string.
    ''' </summary>
    Private Sub LoadEmployerInfo(ID As String)
        Dim sqlCommand As New SqlCommand()
        Dim sqlDataReader As SqlDataReader
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Reselecting the same ID re-raises SelectedIndexChanged only when the index changes, so
            ' this does not loop back into itself.
            JR.LoadItemInCombo(cmbEmployer, ID, True)
            sqlCommand.Connection = sqlConnection
            sqlConnection.Open()
            sqlCommand.CommandText = "SELECT * FROM Employer WHERE ID=@ID"
            sqlCommand.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = ID
            sqlDataReader = sqlCommand.ExecuteReader()
            If sqlDataReader.Read() Then
                txtDBAName.Text = sqlDataReader("DBAName").ToString()
                txtAddress1.Text = sqlDataReader("Address1").ToString()
                txtCity.Text = sqlDataReader("City").ToString()
                cmbState.Text = sqlDataReader("State").ToString()
                txtZip.Text = sqlDataReader("Zip").ToString()
                txtPhone1.Text = sqlDataReader("Phone1").ToString()
                txtFax.Text = sqlDataReader("Fax").ToString()
                txtContact.Text = sqlDataReader("PrimaryContact").ToString()
                If Not IsDBNull(sqlDataReader("Title")) Then txtTitle.Text = CStr(sqlDataReader("Title"))
                txtAddress2.Text = sqlDataReader("Address2").ToString()
                txtPhone2.Text = sqlDataReader("Phone2").ToString()
                If Not IsDBNull(sqlDataReader("Fax2")) Then txtFax2.Text = CStr(sqlDataReader("Fax2"))
                txtEmail.Text = sqlDataReader("Email").ToString()
                txtWebsite.Text = sqlDataReader("Website").ToString()
                txtPrefContactMethod.Text = sqlDataReader("PreferredContactMethod").ToString()
                txtThirdParty.Text = sqlDataReader("ThirdPartyProviderSource").ToString()
            End If
            ' If no Employer row has the ID, the fields keep their previous values rather than being cleared.
            sqlDataReader.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        Finally
            sqlConnection.Close()
        End Try
    End Sub
End Class
