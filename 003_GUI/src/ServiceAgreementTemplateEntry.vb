' Edits the company-wide service agreement template as rich text, along with the signed-in
' employee's email program path. Load reads both values into the editor and the text box. Save
' writes both back in one transaction and then signals the save monitor. Any failure goes to
' HandleException.
Imports System.Data.SqlClient
Imports Logic

Public Class ServiceAgreementTemplateEntry
    Private _saveMonitor As New SaveMonitor(Me, Nothing)

#Region "Init"

    Private Sub ServiceAgreementTemplateEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Using con = New SqlConnection(Database.ConnectionString)
                con.Open()

                Dim cmd = New SqlCommand("", con)

                ' Only the first row is read; if there is no row or the value is NULL, the editor
                ' keeps its current content.
                cmd.CommandText = "SELECT ServiceAgreementTemplate FROM Company"
                Using reader = cmd.ExecuteReader
                    If reader.Read() AndAlso Not reader.IsDBNull(0) Then
                        doc.Rtf = CStr(reader(0))
                    End If
                End Using

                cmd.CommandText = "SELECT ISNULL(EmailProgramPath,'') FROM Employee WHERE id=@userId"
                ' The same command is reused, so this parameter is added only after the template
                ' query, which takes no parameters.
                cmd.Parameters.AddWithValue("userId", User.current.id)
                Using reader = cmd.ExecuteReader()

                    reader.Read()

                    ' ISNULL turns a NULL path into an empty string. If no employee row matches,
                    ' reading column 0 throws, and the error goes to HandleException.
                    txtEmailProgram.Text = CStr(reader(0))

                    lblUsername.Text = "(" & User.current.username & ")"

                End Using
            End Using
        Catch ex As Exception
            Me.HandleException("Unable to load Service Agreement template.", ex)
        End Try
    End Sub

#End Region

#Region "Buttons"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Using con = New SqlConnection(Database.ConnectionString)
                con.Open()

                Using trans = con.BeginTransaction
                    Dim cmd = New SqlCommand("", con, trans)
                    cmd.Parameters.AddWithValue("rtf", doc.Rtf)
                    cmd.Parameters.AddWithValue("userId", User.current.id)
                    cmd.Parameters.AddWithValue("emailPath", txtEmailProgram.Text)

                    ' With no WHERE clause, this writes the template to every Company row.
                    cmd.CommandText = "UPDATE Company SET ServiceAgreementTemplate=@rtf"
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "UPDATE Employee SET EmailProgramPath=@emailPath WHERE id=@userId"
                    cmd.ExecuteNonQuery()

                    ' If either update throws, Commit is skipped and disposing the transaction
                    ' rolls back both updates.
                    trans.Commit()
                End Using
            End Using

            ' Reached only after a successful commit.
            _saveMonitor.SignalSave(btnSave)
        Catch ex As Exception
            Me.HandleException("Unable to save Service Agreement template.", ex)
        End Try
    End Sub

#End Region
End Class
