' Edits company-wide settings through several tab controls that share one Logic.CompanySettings
' object. On load, each tab gets that object through SetValues, and the driver app instructions
' are read straight from the Company table. Save writes the instructions with SQL first, then has
' each tab copy its edits back into the shared object before calling Save. A validation callback
' from the company-info tab drives the validator and the Save button. Separate buttons store the
' downloads folder in user settings and upload a PDF into the Company row.
Option Strict On
Option Explicit On

Public Class CompanySettings_OBDAVIO
    ''' <summary>
    ''' Closes the form when the supplied check denies "Company Info"; otherwise only the
    ''' safety-score tab receives the check.
    ''' </summary>
    Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Company Info") Then
            Close()
        Else
            tabContents_SafetyScoreSetup.UpdatePerPermissions(permFunc)
        End If
    End Sub

    ''' <summary>
    ''' One instance shared by every tab: it is created in _LoadSettings, filled by GetUserEdits and
    ''' then persisted by Save.
    ''' </summary>
    Dim _settings As Logic.CompanySettings

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stops the designer from running permission checks, settings loads and database queries.
        If Me.DesignMode Or ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Designtime Then Return

        ' The rest of Load still runs after this call returns, even if it called Close.
        UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc)

        _LoadSettings()
        ' A false result sets "required" on the company-info tab page and a true result clears it
        ' with Nothing; Save is enabled only while validator holds no errors.
        tabContents_CompanyInfo.onValidation = Sub(isValid As Boolean)
                                                   Dim errorMsg As String = If(isValid, Nothing, "required")
                                                   validator.SetError(tabCompanyInfo, errorMsg)
                                                   btnSave.Enabled = Not validator.HasErrors
                                               End Sub

        'load driver instructionsSection
        Dim cmd As New SqlClient.SqlCommand
        Try
            Using cnn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                cmd.Connection = cnn
                cnn.Open()
                Dim sql As String
                '***********************************************************************************************************
                sql = "SELECT TOP 1 ISNULL(DriverAppInstructions,'') AS DriverAppInstructions FROM Company"
                cmd.CommandText = sql

                Dim res As SqlClient.SqlDataReader = cmd.ExecuteReader
                If res.Read Then
                    txtApplicationInstructions.Text = CStr(res.Item("DriverAppInstructions"))
                End If
                '***********************************************************************************************************
            End Using
        Catch ex As Exception
            ' Any failure is shown, but loading continues, so the downloads folder below is still
            ' filled in.
            MessageBox.Show(ex.ToString)
        End Try


        txtDownloadsFolder.Text = My.Settings.DownloadsFolder
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Refuses to save while validator holds errors; _Validate also refreshes the button state.
        If Not _Validate() Then Return
        Try
            'save to sql
            Dim cmd As New SqlClient.SqlCommand
            Using cnn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                cmd.Connection = cnn
                cnn.Open()
                Dim sql As String
                '***********************************************************************************************************
                sql = "UPDATE Company SET DriverAppInstructions=@DriverAppInstructions"
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DriverAppInstructions", SqlDbType.VarChar)).Value = txtApplicationInstructions.Text
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
                '***********************************************************************************************************
            End Using
            ' Tab edits are gathered and saved only after the UPDATE succeeds; if the UPDATE
            ' throws, control jumps to the Catch and _settings is not saved.
            _GetUserEdits()
            _settings.Save()

            MessageSuccess.ShowDialog("Saved", "The company settings have been saved.  Restart for all of the changes to take effect.")
        Catch ex As Exception
            Me.HandleException("Error saving company settings.", ex)
        End Try

        Try

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same tab order as _LoadSettings; each tab writes into the object it was given there.
    ''' </summary>
    Private Sub _GetUserEdits()
        tabContents_CompanyInfo.GetUserEdits()
        tabContents_Logo.GetUserEdits()
        tabContents_SafetyScoreSetup.GetUserEdits()
        tabContents_Settings.GetUserEdits()
        tabContents_Emails.GetUserEdits()
    End Sub
    Private Sub _LoadSettings()
        ' A fresh instance each time, so any earlier unsaved edits are discarded.
        _settings = New Logic.CompanySettings
        tabContents_CompanyInfo.SetValues(_settings)
        tabContents_Logo.SetValues(_settings)
        tabContents_SafetyScoreSetup.SetValues(_settings)
        tabContents_Settings.SetValues(_settings)
        tabContents_Emails.SetValues(_settings)
    End Sub
    Private Function _Validate() As Boolean
        btnSave.Enabled = Not validator.HasErrors
        Return Not validator.HasErrors
    End Function

    Private Sub btnSaveSettings_Click(sender As Object, e As EventArgs) Handles btnSaveSettings.Click
        ' Stored per user and independent of btnSave.
        My.Settings.DownloadsFolder = txtDownloadsFolder.Text
        My.Settings.Save()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Index 4 is the fifth page in TabControl1's order; only that page marks the emails tab as
        ' active.
        If TabControl1.SelectedIndex = 4 Then
            tabContents_Emails.IsTabActive = True
        Else
            tabContents_Emails.IsTabActive = False
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim imgData As Byte() = {}
        Dim pdfPath As String = Nothing
        Using dlg As New OpenFileDialog With {.Filter = "PDF files (*.pdf)|*.pdf"}
            ' Cancelling the dialog returns before any file or database work.
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            pdfPath = dlg.FileName
        End Using

        Try
            Dim br As New IO.BinaryReader(IO.File.OpenRead(pdfPath))
            ' Reads the whole file in one call; a length beyond Int32 makes CInt throw, which the
            ' Catch below reports.
            imgData = br.ReadBytes(CInt(br.BaseStream.Length))
            br.Close()
            br = Nothing

            Dim cmd As New SqlClient.SqlCommand
            Using cnn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                cmd.Connection = cnn
                cnn.Open()
                Dim sql As String
                '***********************************************************************************************************
                sql = "UPDATE Company SET DrugTestPositiveEmailAttachmentPDFData=@DrugTestPositiveEmailAttachmentPDFData,DrugTestPositiveEmailAttachmentPDFSize=@DrugTestPositiveEmailAttachmentPDFSize,DrugTestPositiveEmailAttachmentPDFName=@DrugTestPositiveEmailAttachmentPDFName"
                cmd.Parameters.AddWithValue("@DrugTestPositiveEmailAttachmentPDFData", imgData)
                ' Size is the byte count read, so a 20,480-byte file stores 20480. Only the file
                ' name is stored, without its folder.
                cmd.Parameters.AddWithValue("@DrugTestPositiveEmailAttachmentPDFSize", imgData.Length)
                cmd.Parameters.AddWithValue("@DrugTestPositiveEmailAttachmentPDFName", IO.Path.GetFileName(pdfPath))
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
                '***********************************************************************************************************
            End Using

        Catch ex As Exception
            ' Read and update errors share the settings-save message.
            Me.HandleException("Error saving company settings.", ex)
        End Try
    End Sub
End Class
