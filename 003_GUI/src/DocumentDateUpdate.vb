' Lets a user change one date field, one Yes/No flag, or both on a single database row, and logs
' each change in EditLog. LoadItem runs first: it reads the current values by table, field and id,
' fills the pickers and combo, and puts the table, field, id and extra text into text boxes on the
' form. btnSave_Click reads those text boxes back to build its UPDATE and log statements, so the
' two methods share state only through the form's controls and OldDocValue. Each section's Enabled
' flag, set by LoadItem, decides whether save touches that section.
Imports System.Data.SqlClient
Imports Logic

Public Class DocumentDateUpdate
    ''' <summary>
    ''' Holds the flag as Yes or No text, as LoadItem loaded it. Save writes it as the log's old
    ''' value, so the log shows the value from before the update.
    ''' </summary>
    Dim OldDocValue As String

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim conn2 As New SqlConnection(Database.ConnectionString)
        Try
            ' One command and one parameter collection serve every statement below. Parameters
            ' added for an earlier statement stay in the collection, so later statements reuse
            ' @EditedBy and @ItemID, and the flag section uses names ending in 2 to keep its own
            ' set distinct.
            Dim Command As New SqlCommand
            conn2.Open()
            Command.Connection = conn2
            ' LoadItem enables this only when it found the row, so a missing row or an empty table
            ' or field name skips the date update.
            If dtNewDate.Enabled = True Then
                ' The text in txtAddSQLUpdate goes straight after EditedBy=@EditedBy, inside the
                ' SET list and before the WHERE clause.
                Command.CommandText = " UPDATE " + txtTableToUpdate.Text + " SET " + txtFieldToUpdate.Text + "=@NewDate, EditedDate=GETDATE(),EditedBy=@EditedBy" + txtAddSQLUpdate.Text + " where Id=@ItemID "
                ' The text box string is converted to bigint when the command runs; a non-numeric
                ' id fails there and is handled in the Catch.
                Command.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = txtItemID.Text
                Command.Parameters.Add(New SqlParameter("@NewDate", SqlDbType.DateTime)).Value = dtNewDate.Value
                Command.Parameters.Add(New SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = User.current.username
                Command.ExecuteNonQuery()
                ' The log row reuses @EditedBy and @ItemID from the update above, so only the four
                ' new parameters are added.
                Command.CommandText = "
                    INSERT INTO EditLog (EditDate,EditBy,Item,FieldName,ItemId,OldValue,NewValue)
                        VALUES (GETDATE(),@EditedBy,@Item,@Field,@ItemID,@oldValue,@NewVavlue);"
                Command.Parameters.Add(New SqlParameter("@Item", SqlDbType.VarChar)).Value = txtTableToUpdate.Text
                Command.Parameters.Add(New SqlParameter("@Field", SqlDbType.VarChar)).Value = txtFieldToUpdate.Text
                ' Both dates are sent as varchar, so the log stores their text form, including a
                ' 12/31/9990 value that LoadItem may have shown.
                Command.Parameters.Add(New SqlParameter("@oldValue", SqlDbType.VarChar)).Value = dtOldDate.Value
                Command.Parameters.Add(New SqlParameter("@NewVavlue", SqlDbType.VarChar)).Value = dtNewDate.Value
                Command.ExecuteNonQuery()
            End If
            If cmbDoc.Enabled = True Then
                ' This value picks the joined form. The flag is updated on the Driver row linked
                ' through DrugAlcoholTest.DriverID, keyed by the DrugAlcoholTest id, and Driver's
                ' EditedDate and EditedBy are stamped.
                If txtAddSQLUpdate.Text = "DRUG_TO_DRIVER" Then
                    Command.CommandText = "UPDATE " + txtTableToUpdateDoc.Text + " SET " + txtFieldToUpdateDoc.Text + "=@NewDoc, Driver.EditedDate=GETDATE(),Driver.EditedBy=@EditedBy2 FROM DrugAlcoholTest LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID where DrugAlcoholTest.Id=@ItemID2"
                    Command.Parameters.Add(New SqlParameter("@ItemID2", SqlDbType.BigInt)).Value = txtItemID.Text
                    ' Any combo text other than exactly Yes stores false (bit 0).
                    Command.Parameters.Add(New SqlParameter("@NewDoc", SqlDbType.Bit)).Value = IIf(cmbDoc.Text = "Yes", True, False)
                    Command.Parameters.Add(New SqlParameter("@EditedBy2", SqlDbType.VarChar)).Value = User.current.username
                    Command.ExecuteNonQuery()
                    Command.CommandText = "
                    INSERT INTO EditLog (EditDate,EditBy,Item,FieldName,ItemId,OldValue,NewValue)
                        VALUES (GETDATE(),@EditedBy2,@Item2,@Field2,@ItemID2,@oldValue2,@NewVavlue2);"
                    Command.Parameters.Add(New SqlParameter("@Item2", SqlDbType.VarChar)).Value = txtTableToUpdateDoc.Text
                    Command.Parameters.Add(New SqlParameter("@Field2", SqlDbType.VarChar)).Value = txtFieldToUpdateDoc.Text
                    Command.Parameters.Add(New SqlParameter("@oldValue2", SqlDbType.VarChar)).Value = OldDocValue
                    ' The log stores Yes or No text, in the same format as OldDocValue.
                    Command.Parameters.Add(New SqlParameter("@NewVavlue2", SqlDbType.VarChar)).Value = IIf(cmbDoc.Text = "Yes", "Yes", "No")
                    Command.ExecuteNonQuery()
                Else
                    ' In the plain form the flag sits on the row of the given table itself, keyed
                    ' by its own Id.
                    Command.CommandText = " UPDATE " + txtTableToUpdateDoc.Text + " SET " + txtFieldToUpdateDoc.Text + "=@NewDoc, EditedDate=GETDATE(),EditedBy=@EditedBy2 where Id=@ItemID2 "
                    Command.Parameters.Add(New SqlParameter("@ItemID2", SqlDbType.BigInt)).Value = txtItemID.Text
                    Command.Parameters.Add(New SqlParameter("@NewDoc", SqlDbType.Bit)).Value = IIf(cmbDoc.Text = "Yes", True, False)
                    Command.Parameters.Add(New SqlParameter("@EditedBy2", SqlDbType.VarChar)).Value = User.current.username
                    Command.ExecuteNonQuery()
                    Command.CommandText = "
                    INSERT INTO EditLog (EditDate,EditBy,Item,FieldName,ItemId,OldValue,NewValue)
                        VALUES (GETDATE(),@EditedBy2,@Item2,@Field2,@ItemID2,@oldValue2,@NewVavlue2);"
                    Command.Parameters.Add(New SqlParameter("@Item2", SqlDbType.VarChar)).Value = txtTableToUpdateDoc.Text
                    Command.Parameters.Add(New SqlParameter("@Field2", SqlDbType.VarChar)).Value = txtFieldToUpdateDoc.Text
                    Command.Parameters.Add(New SqlParameter("@oldValue2", SqlDbType.VarChar)).Value = OldDocValue
                    Command.Parameters.Add(New SqlParameter("@NewVavlue2", SqlDbType.VarChar)).Value = IIf(cmbDoc.Text = "Yes", "Yes", "No")
                    Command.ExecuteNonQuery()
                End If


            End If

            ' After a change to a Driver row, the open DriverEntry form reloads that driver so it
            ' shows the saved values. An id of 0 or less skips the reload.
            If txtTableToUpdate.Text = "Driver" And DriverEntry._DriverId > 0 Then
                My.Forms.DriverEntry.LoadById(DriverEntry._DriverId)
            End If
            ' Reached only if every statement succeeded. On an error the form stays open and keeps
            ' its values.
            Me.Dispose()
        Catch ex As Exception
            Me.HandleException("An Error Occurred while saving ", ex)
        Finally
            ' Closes the connection on success and on failure alike.
            conn2.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Public Sub LoadItem(DBTable As String, DBField As String, DateLabel As String, IDLabel As String, ItemID As Long, AddSQLUpdate As String, DBTableDoc As String, DBFieldDoc As String, DocLabel As String)
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        Try
            Dim cmd As New SqlCommand
            Dim reader As SqlDataReader
            sqlConnection.Open()
            cmd.Connection = sqlConnection
            cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID
            txtItemID.Text = ItemID
            If DBTable <> "" And DBField <> "" Then
                If DBTable = "Vehicle" And DBField = "TagExpiration" Then
                    ' For Vehicle TagExpiration the TagPermanent flag is read too. ISNULL turns a
                    ' null date into today and a null flag into 0.
                    cmd.CommandText = "Select ISNULL(" + DBField + ",GETDATE()) AS " + DBField + ",ISNULL(TagPermanent,0) AS TagPermanent from " + DBTable + " where id=@ItemID "
                Else
                    cmd.CommandText = "Select ISNULL(" + DBField + ",GETDATE()) AS " + DBField + " from " + DBTable + " where id=@ItemID "
                End If
                reader = cmd.ExecuteReader
                While reader.Read
                    txtTableToUpdate.Text = DBTable
                    txtFieldToUpdate.Text = DBField
                    If DBTable = "Vehicle" And DBField = "TagExpiration" Then
                        ' A set TagPermanent puts 9/9/9998 in both pickers, whatever date is
                        ' stored.
                        If reader("TagPermanent") Then
                            dtOldDate.Value = CDate("9/9/9998")
                            dtNewDate.Value = CDate("9/9/9998")
                        Else
                            ' A date with a year below 9990 is shown as is. Otherwise the current
                            ' picker shows 12/31/9990 and the new picker defaults to today. For
                            ' example, a stored 9/9/9998 gives current 12/31/9990 and new today.
                            If Year(reader(DBField)) < 9990 Then
                                dtOldDate.Value = reader(DBField)
                                dtNewDate.Value = reader(DBField)
                            Else
                                dtOldDate.Value = CDate("12/31/9990")
                                dtNewDate.Value = Now.Date
                            End If
                        End If
                    Else
                        If Year(reader(DBField)) < 9990 Then
                            dtOldDate.Value = reader(DBField)
                            dtNewDate.Value = reader(DBField)
                        Else
                            dtOldDate.Value = CDate("12/31/9990")
                            dtNewDate.Value = Now.Date
                        End If
                    End If

                End While
                ' If no row was found, the date picker is disabled, and btnSave_Click then skips
                ' the date update.
                dtNewDate.Enabled = reader.HasRows
                reader.Close()
                ' Kept for btnSave_Click, which appends it to the date UPDATE and compares it to
                ' DRUG_TO_DRIVER in the flag section.
                txtAddSQLUpdate.Text = AddSQLUpdate
                Label1.Text = IDLabel
                Label3.Text = DateLabel + " Current:"
                Label2.Text = DateLabel + " New:"
            Else
                dtNewDate.Visible = False
                dtOldDate.Visible = False
                Label2.Visible = False
                Label3.Visible = False

                dtNewDate.Enabled = False
            End If

            If DBTableDoc <> "" And DBFieldDoc <> "" Then
                If AddSQLUpdate = "DRUG_TO_DRIVER" Then
                    ' DRUG_TO_DRIVER reads the flag through the join. The column is qualified with
                    ' DBTableDoc, so it must name one of the two joined tables, and ItemID is a
                    ' DrugAlcoholTest id.
                    cmd.CommandText = "Select ISNULL(" + DBTableDoc + "." + DBFieldDoc + ",0) AS " + DBFieldDoc + " from DrugAlcoholTest LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID where DrugAlcoholTest.id=@ItemID "
                Else
                    cmd.CommandText = "Select ISNULL(" + DBFieldDoc + ",0) AS " + DBFieldDoc + " from " + DBTableDoc + " where id=@ItemID "
                End If
                reader = cmd.ExecuteReader
                While reader.Read
                    ' A null flag reads as 0 through ISNULL and shows as No.
                    If reader(DBFieldDoc) Then
                        cmbDoc.Text = "Yes"
                    Else
                        cmbDoc.Text = "No"
                    End If
                    OldDocValue = cmbDoc.Text
                    txtTableToUpdateDoc.Text = DBTableDoc
                    txtFieldToUpdateDoc.Text = DBFieldDoc
                End While
                ' Same rule as the date section: if no row was found, the combo is disabled and
                ' save skips the flag update.
                cmbDoc.Enabled = reader.HasRows
                reader.Close()
                Label4.Text = DocLabel
                txtAddSQLUpdate.Text = AddSQLUpdate
            Else
                cmbDoc.Visible = False
                Label4.Visible = False
                cmbDoc.Enabled = False
            End If
        Catch ex As Exception
            ' On an error the connection still closes, and any controls filled so far keep their
            ' values.
            Me.HandleException("An Error Occurred While Loading Driver Information ", ex)
        Finally
            sqlConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing; LoadItem fills the form.
    ''' </summary>
    Private Sub DocumentDateUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
