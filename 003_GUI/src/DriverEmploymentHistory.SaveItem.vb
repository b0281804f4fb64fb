' Saves every field of the employment-history form to one DriverEmploymentHistory row, choosing
' UPDATE when txtID holds an ID and INSERT when it is empty. Both statements share one parameter
' collection filled from the controls. The INSERT also returns the new identity, which is written
' into txtID. After a successful save the record is reloaded through LoadEmploymentHistory and
' NotSaved is cleared, while any exception goes to HandleException and the connection is closed in
' the Finally block.
Imports Logic

Partial Public Class DriverEmploymentHistory
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Public so that other code can trigger a save. DriverID must already be set, since every row
    ''' is stored against it. The wait cursor is restored to Default only at the end of the
    ''' successful path.
    ''' </summary>
    Public Sub SaveItem()
        Dim SQL As String
        Dim NewCMD As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(Database.ConnectionString)

        Try
            Cursor.Current = Cursors.WaitCursor


            NewCMD.Connection = Cnn
            Cnn.Open()
            ' An empty txtID marks a record that was never saved; any other text must be a number,
            ' because it is bound to the BigInt @ID.
            If txtID.Text <> "" Then
                ' The UPDATE rewrites every editable column from the form, including the first and
                ' final attempt fields that the SPH e-mail handlers also write. Those handlers set
                ' the same controls before their own UPDATE, so a later save keeps their values
                ' unless the user changes them. EnteredDate and EnteredBy are left untouched.
                SQL = "UPDATE DriverEmploymentHistory SET DriverID=@DriverID, EmployerID=@EmployerID, CompanyName=@CompanyName, Address=@Address, City=@City, State=@State, Zip=@Zip, ContactName=@ContactName, Phone=@Phone, Fax=@Fax, EmployedFrom=@EmployedFrom, EmployedTo=@EmployedTo, TotalMonths=@TotalMonths, PositionHeld=@PositionHeld, WasSubjectToFMCSR=@WasSubjectToFMCSR, WasSafetySensitive=@WasSafetySensitive, ReasonForLeaving=@ReasonForLeaving, LeavingExplanation=@LeavingExplanation, 
                        CompanyNameOrig=@CompanyNameOrig, AddressOrig=@AddressOrig, CityOrig=@CityOrig, StateOrig=@StateOrig, ZipOrig=@ZipOrig, ContactNameOrig=@ContactNameOrig, PhoneOrig=@PhoneOrig, FaxOrig=@FaxOrig,
                        FirstAttemptMade=@FirstAttemptMade, FirstAttemptMethod=@FirstAttemptMethod, FirstAttemptMethodOther=@FirstAttemptMethodOther, FirstAttemptDate=@FirstAttemptDate, FirstAttemptRemarks=@FirstAttemptRemarks, 
                        SecondAttemptMade=@SecondAttemptMade, SecondAttemptMethod=@SecondAttemptMethod, SecondAttemptMethodOther=@SecondAttemptMethodOther, SecondAttemptDate=@SecondAttemptDate, SecondAttemptRemarks=@SecondAttemptRemarks, 
                        FinalAttemptMade=@FinalAttemptMade, FinalAttemptMethod=@FinalAttemptMethod, FinalAttemptMethodOther=@FinalAttemptMethodOther, FinalAttemptDate=@FinalAttemptDate, FinalAttemptRemarks=@FinalAttemptRemarks, 
                        ResultReceived=@ResultReceived, ResultReceivedDate=@ResultReceivedDate, ResultReceivedMethod=@ResultReceivedMethod, ResultDateCorrect=@ResultDateCorrect, ResultDateComment=@ResultDateComment, 
                        ResultDriverCommercialVehicle=@ResultDriverCommercialVehicle, ResultWasSafe=@ResultWasSafe, ResultAccidents=@ResultAccidents, ResultReasonLeaving=@ResultReasonLeaving, ResultPositiveControlledSubstance=@ResultPositiveControlledSubstance, 
                        ResultAlcohol=@ResultAlcohol, ResultRefusedTest=@ResultRefusedTest, ResultRehab=@ResultRehab, ResultViolatePolicy=@ResultViolatePolicy, ResultComments=@ResultComments, ResultName=@ResultName, ResultTitle=@ResultTitle,
                        EditedDate=GETDATE(),EditedBy=@EditedBy
                        ,webAppSafetyHistoryReleaseSignatureID=@webAppSafetyHistoryReleaseSignatureID,docSafetyHistoryReleaseID=@docSafetyHistoryReleaseID
                        WHERE ID=@ID"
                ' The provider converts the text value to BigInt when the command runs; a
                ' non-numeric ID fails there and is reported through HandleException.
                NewCMD.Parameters.Add(New SqlClient.SqlParameter("ID", SqlDbType.BigInt)).Value = txtID.Text
                NewCMD.CommandText = SQL
            Else
                ' EnteredDate and EditedDate both come from GETDATE(), and EnteredBy and EditedBy
                ' both come from @EditedBy, so a new row starts with identical entered and edited
                ' stamps. The trailing SELECT scope_identity() makes the new ID the scalar that is
                ' read at the end of the method.
                SQL = "INSERT INTO DriverEmploymentHistory (DriverID, EmployerID, CompanyName, Address, City, State, Zip, ContactName, Phone, Fax, EmployedFrom, EmployedTo, TotalMonths, PositionHeld, WasSubjectToFMCSR, WasSafetySensitive, 
                         ReasonForLeaving, LeavingExplanation, 
                         CompanyNameOrig, AddressOrig, CityOrig, StateOrig, ZipOrig, ContactNameOrig, PhoneOrig, FaxOrig, 
                         FirstAttemptMade, FirstAttemptMethod, FirstAttemptMethodOther, FirstAttemptDate, FirstAttemptRemarks, 
                         SecondAttemptMade, SecondAttemptMethod, SecondAttemptMethodOther, SecondAttemptDate, SecondAttemptRemarks,
                         FinalAttemptMade, FinalAttemptMethod, FinalAttemptMethodOther, FinalAttemptDate, FinalAttemptRemarks, 
                         ResultReceived, ResultReceivedDate, ResultReceivedMethod, ResultDateCorrect, ResultDateComment, ResultDriverCommercialVehicle, ResultWasSafe, ResultAccidents, 
                         ResultReasonLeaving, ResultPositiveControlledSubstance, ResultAlcohol, ResultRefusedTest, ResultRehab, ResultViolatePolicy, ResultComments, ResultName, ResultTitle, EnteredDate, EnteredBy, EditedDate, EditedBy,webAppSafetyHistoryReleaseSignatureID,docSafetyHistoryReleaseID)
                         VALUES (@DriverID, @EmployerID, @CompanyName, @Address, @City, @State, @Zip, @ContactName, @Phone, @Fax, @EmployedFrom, @EmployedTo, @TotalMonths, @PositionHeld, @WasSubjectToFMCSR, @WasSafetySensitive, 
                         @ReasonForLeaving, @LeavingExplanation, 
                         @CompanyNameOrig, @AddressOrig, @CityOrig, @StateOrig, @ZipOrig, @ContactNameOrig, @PhoneOrig, @FaxOrig, 
                         @FirstAttemptMade, @FirstAttemptMethod, @FirstAttemptMethodOther, @FirstAttemptDate, @FirstAttemptRemarks, 
                         @SecondAttemptMade, @SecondAttemptMethod, @SecondAttemptMethodOther, @SecondAttemptDate, @SecondAttemptRemarks, 
                         @FinalAttemptMade, @FinalAttemptMethod, @FinalAttemptMethodOther, @FinalAttemptDate, @FinalAttemptRemarks, 
                         @ResultReceived, @ResultReceivedDate, @ResultReceivedMethod, @ResultDateCorrect, @ResultDateComment, @ResultDriverCommercialVehicle, @ResultWasSafe, @ResultAccidents, 
                         @ResultReasonLeaving, @ResultPositiveControlledSubstance, @ResultAlcohol, @ResultRefusedTest, @ResultRehab, @ResultViolatePolicy, @ResultComments, @ResultName, @ResultTitle, GETDATE(), @EditedBy, GETDATE(), @EditedBy,@webAppSafetyHistoryReleaseSignatureID,@docSafetyHistoryReleaseID);SELECT scope_identity();"
                NewCMD.Parameters.Add(New SqlClient.SqlParameter("ID", SqlDbType.BigInt)).Value = 0
                NewCMD.CommandText = SQL
            End If
            ' The form's DriverID field, not a control, ties the row to its driver.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@DriverID", SqlDbType.BigInt)).Value = DriverID
            ' No selection (index -1), or an item whose Value is empty, stores NULL; any other
            ' item's Value text is converted to BigInt. Index 0 is treated like any other item
            ' here, whereas the SPH handlers skip index 0 of the signature combos.
            If cmbEmployer.SelectedIndex >= 0 Then
                If DirectCast(cmbEmployer.SelectedItem, ListItem).Value.ToString <> "" Then
                    NewCMD.Parameters.Add(New SqlClient.SqlParameter("@EmployerID", SqlDbType.BigInt)).Value = DirectCast(cmbEmployer.SelectedItem, ListItem).Value.ToString
                Else
                    NewCMD.Parameters.Add(New SqlClient.SqlParameter("@EmployerID", SqlDbType.BigInt)).Value = DBNull.Value
                End If
            Else
                NewCMD.Parameters.Add(New SqlClient.SqlParameter("@EmployerID", SqlDbType.BigInt)).Value = DBNull.Value
            End If
            ' CompanyName comes from the DBA name box rather than the employer combo, so a row can
            ' carry a company name alongside a NULL EmployerID.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@CompanyName", SqlDbType.VarChar)).Value = txtDBAName.Text

            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@Address", SqlDbType.VarChar)).Value = txtAddress1.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@City", SqlDbType.VarChar)).Value = txtCity.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@State", SqlDbType.VarChar)).Value = cmbState.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@Zip", SqlDbType.VarChar)).Value = txtZip.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@Phone", SqlDbType.VarChar)).Value = txtPhone1.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@Fax", SqlDbType.VarChar)).Value = txtFax.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ContactName", SqlDbType.VarChar)).Value = txtContact.Text

            ' The Orig columns take their values from a separate set of controls, so the two
            ' address blocks are saved independently and neither one overwrites the other.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@CompanyNameOrig", SqlDbType.VarChar)).Value = txtDBANameOrig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@AddressOrig", SqlDbType.VarChar)).Value = txtAddress1Orig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@CityOrig", SqlDbType.VarChar)).Value = txtCityOrig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@StateOrig", SqlDbType.VarChar)).Value = txtStateOrig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ZipOrig", SqlDbType.VarChar)).Value = txtZipOrig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@PhoneOrig", SqlDbType.VarChar)).Value = txtPhone1Orig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FaxOrig", SqlDbType.VarChar)).Value = txtFaxOrig.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ContactNameOrig", SqlDbType.VarChar)).Value = txtContactOrig.Text

            ' SqlDbType.Date drops the time of day, so only the calendar dates of employment are
            ' kept.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@EmployedFrom", SqlDbType.Date)).Value = dtFrom.Value
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@EmployedTo", SqlDbType.Date)).Value = dtTo.Value
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@TotalMonths", SqlDbType.Int)).Value = JR.GetValue(txtMonths.Text)
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@PositionHeld", SqlDbType.VarChar)).Value = txtPosition.Text
            ' Only the exact text "Yes" stores 1; "No", a blank box or any other text stores 0, so
            ' an unanswered question saves the same as No.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@WasSubjectToFMCSR", SqlDbType.Bit)).Value = IIf(cmbFMCSR.Text = "Yes", True, False)
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@WasSafetySensitive", SqlDbType.Bit)).Value = IIf(cmbSafetySensitive.Text = "Yes", True, False)
            ' The reason is saved as the combo's text, so a typed value that is not in the list is
            ' stored as typed.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ReasonForLeaving", SqlDbType.VarChar)).Value = cmbReasonForLeaving.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@LeavingExplanation", SqlDbType.VarChar)).Value = txtReasonForLeaving.Text

            ' Each picker's date is sent even when its attempt box is unchecked, so the column
            ' always gets a date; .Date strips the time although the parameter type is DateTime.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FirstAttemptMade", SqlDbType.Bit)).Value = chkFirstAttempt.Checked
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FirstAttemptMethod", SqlDbType.VarChar)).Value = cmbFirstAttemptMethod.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FirstAttemptMethodOther", SqlDbType.VarChar)).Value = txtFirstAttemptOther.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FirstAttemptDate", SqlDbType.DateTime)).Value = dtFirstAttempt.Value.Date
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FirstAttemptRemarks", SqlDbType.VarChar)).Value = txtFirstAttemptRemarks.Text

            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@SecondAttemptMade", SqlDbType.Bit)).Value = chkSecondAttempt.Checked
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@SecondAttemptMethod", SqlDbType.VarChar)).Value = cmbSecondAttemptMethod.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@SecondAttemptMethodOther", SqlDbType.VarChar)).Value = txtSecondAttemptOther.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@SecondAttemptDate", SqlDbType.DateTime)).Value = dtSecondAttempt.Value.Date
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@SecondAttemptRemarks", SqlDbType.VarChar)).Value = txtSecondAttemptRemarks.Text

            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FinalAttemptMade", SqlDbType.Bit)).Value = chkFinalAttempt.Checked
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FinalAttemptMethod", SqlDbType.VarChar)).Value = cmbFinalAttemptMethod.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FinalAttemptMethodOther", SqlDbType.VarChar)).Value = txtFinalAttemptOther.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FinalAttemptDate", SqlDbType.DateTime)).Value = dtFinalAttempt.Value.Date
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@FinalAttemptRemarks", SqlDbType.VarChar)).Value = txtFinalAttemptRemarks.Text

            ' Like the attempt dates, the result date is stored whether or not Result Received is
            ' checked. The SPH send handlers refuse to send while this box is checked.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultReceived", SqlDbType.Bit)).Value = chkResultReceived.Checked
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultReceivedDate", SqlDbType.DateTime)).Value = dtResultDate.Value.Date
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultReceivedMethod", SqlDbType.VarChar)).Value = cmbResultMethod.Text

            ' The ten result answers are stored as the combos' text in VarChar columns rather than
            ' as bits, so whatever wording a combo holds is saved as it stands.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultDateCorrect", SqlDbType.VarChar)).Value = cmbResult1.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultDateComment", SqlDbType.VarChar)).Value = txtResult1.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultDriverCommercialVehicle", SqlDbType.VarChar)).Value = cmbResult2.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultWasSafe", SqlDbType.VarChar)).Value = cmbResult3.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultAccidents", SqlDbType.VarChar)).Value = cmbResult4.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultReasonLeaving", SqlDbType.VarChar)).Value = cmbResult5.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultPositiveControlledSubstance", SqlDbType.VarChar)).Value = cmbResult6.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultAlcohol", SqlDbType.VarChar)).Value = cmbResult7.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultRefusedTest", SqlDbType.VarChar)).Value = cmbResult8.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultRehab", SqlDbType.VarChar)).Value = cmbResult9.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultViolatePolicy", SqlDbType.VarChar)).Value = cmbResult10.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultComments", SqlDbType.VarChar)).Value = txtResultComment.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultName", SqlDbType.VarChar)).Value = txtResultName.Text
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@ResultTitle", SqlDbType.VarChar)).Value = txtResultTitle.Text

            ' The same login name fills EditedBy on update, and both EnteredBy and EditedBy on
            ' insert.
            NewCMD.Parameters.Add(New SqlClient.SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = User.current.username
            ' The two release-signature IDs follow the employer rule: NULL for no selection or an
            ' empty Value, otherwise the Value converted to BigInt. An item at index 0 is stored
            ' if its Value is not empty.
            If cmbWebAppSig.SelectedIndex >= 0 Then
                If DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString <> "" Then
                    NewCMD.Parameters.Add(New SqlClient.SqlParameter("@webAppSafetyHistoryReleaseSignatureID", SqlDbType.BigInt)).Value = DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString
                Else
                    NewCMD.Parameters.Add(New SqlClient.SqlParameter("@webAppSafetyHistoryReleaseSignatureID", SqlDbType.BigInt)).Value = DBNull.Value
                End If
            Else
                NewCMD.Parameters.Add(New SqlClient.SqlParameter("@webAppSafetyHistoryReleaseSignatureID", SqlDbType.BigInt)).Value = DBNull.Value
            End If
            If cmbDocSig.SelectedIndex >= 0 Then
                If DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString <> "" Then
                    NewCMD.Parameters.Add(New SqlClient.SqlParameter("@docSafetyHistoryReleaseID", SqlDbType.BigInt)).Value = DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString
                Else
                    NewCMD.Parameters.Add(New SqlClient.SqlParameter("@docSafetyHistoryReleaseID", SqlDbType.BigInt)).Value = DBNull.Value
                End If
            Else
                NewCMD.Parameters.Add(New SqlClient.SqlParameter("@docSafetyHistoryReleaseID", SqlDbType.BigInt)).Value = DBNull.Value
            End If

            ' The branch is decided again from txtID, which has not changed since the statement
            ' was chosen, so the SQL text and the execute call always match.
            If txtID.Text <> "" Then
                NewCMD.ExecuteNonQuery()
            Else
                ' ExecuteScalar returns scope_identity() as a decimal, and CStr turns 1234 into
                ' "1234". With txtID filled, later saves take the UPDATE branch, and the SPH
                ' handlers can convert the ID with CLng.
                txtID.Text = CStr(NewCMD.ExecuteScalar)
            End If

            ' Reloading shows what the database now holds, including values the server sets, such
            ' as the edit stamp.
            LoadEmploymentHistory(txtID.Text)

            ' Cleared only after both the save and the reload succeed; an exception skips this
            ' line, so a failure shows only in NotSaved being left as it was.
            NotSaved = False

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ' The error is reported here rather than rethrown, so the caller of SaveItem receives
            ' no exception when a save fails.
            Me.HandleException("Error saving Driver Employment Record.", ex)
        Finally
            ' Closing here also covers the path where Open itself failed.
            Cnn.Close()

        End Try


    End Sub


End Class
