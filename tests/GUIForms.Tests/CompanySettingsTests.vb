' Exercises the company settings window and the service agreement template window. The tests
' change values through the windows' controls, save, and read the stored values back through
' Logic.CompanySettings or a freshly opened window. The two company settings tests then write the
' earlier values back. Closing runs a click while a timer dismisses any modal boxes it raises and
' reports their titles.
Imports Xunit

'The company settings window (its company info and logo tabs) and the service agreement template, against the SQL stand-in.
Public Class CompanySettingsTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    'Closes each modal window the action opens (the "saved" message) and returns their titles.
    Friend Shared Function Closing(action As Action, Optional answer As DialogResult = DialogResult.Cancel) As String
        Dim titles = ""
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms
                                       If frm.Modal Then titles &= frm.Text & ";" : frm.DialogResult = answer : Exit For
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        Return titles
    End Function

    <Fact>
    Public Sub CompanyInfoAndLogoAreSavedAndAnEmptyNameIsRefused()
        ' A new CompanySettings reads the stored values, which are kept for comparison and
        ' restored at the end.
        Dim before As New Logic.CompanySettings
        ' A 40 by 20 PNG is written to a temp file, so a saved logo width of 40 shows that this
        ' image was stored.
        Dim logoFile = IO.Path.GetTempFileName()
        Using bmp As New Drawing.Bitmap(40, 20)
            bmp.Save(logoFile, Drawing.Imaging.ImageFormat.Png)
        End Using
        GUI.FormsRegistration.Register()
        Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
        mdi.Show()
        ' The menu item opens the window from the registry as an MDI child, so the same registry
        ' instance is fetched next.
        mdi.optFile_CompanySettings.PerformClick()
        Using frm = CType(GUI.FormRegistry.Get("CompanySettings_OBDAVIO"), GUI.CompanySettings_OBDAVIO)
            Assert.Same(mdi, frm.MdiParent)
            Dim info = frm.tabContents_CompanyInfo
            Assert.Equal(before.name, info.txtName.Text)

            ' An empty name turns Save off. A name, a city and a loaded logo turn it back on.
            info.txtName.Text = ""
            Assert.False(frm.btnSave.Enabled)
            info.txtName.Text = before.name & " Test"
            info.txtCity.Text = "Lafayette"
            frm.tabContents_Logo.LoadLogo(logoFile)
            Assert.True(frm.btnSave.Enabled)
            Assert.Equal("Saved;", Closing(Sub() frm.btnSave.PerformClick()))
        End Using
        Dim saved As New Logic.CompanySettings
        Assert.Equal(before.name & " Test", saved.name)
        Assert.Equal("Lafayette", saved.city)
        Assert.Equal(40, saved.logo.Width)
        Assert.Equal(logoFile, saved.logoFilePath)
        ' The earlier name, city, logo and logo path are saved back.
        saved.name = before.name
        saved.city = before.city
        saved.logo = before.logo
        saved.logoFilePath = before.logoFilePath
        saved.Save()
    End Sub

    'An e-mail template's edits are kept when another template is chosen before saving.
    <Fact>
    Public Sub EmailTemplateEditedBeforeChoosingAnotherIsSaved()
        Dim before As New Logic.CompanySettings
        Dim subject = "DPQ done " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Using frm As New GUI.CompanySettings_OBDAVIO()
            frm.Show()
            frm.TabControl1.SelectedIndex = 4
            Dim emails = frm.tabContents_Emails
            ' The test selects DPQ Status, then DPQ Complete, edits its subject, and switches back
            ' to DPQ Status before saving. This checks that the edit is kept on switching and not
            ' only for the template currently shown.
            emails.lstTemplates.SelectedItem = "DPQ Status"
            emails.lstTemplates.SelectedItem = "DPQ Complete"
            emails.txtSubject.Text = subject
            emails.lstTemplates.SelectedItem = "DPQ Status"
            Assert.Equal("Saved;", Closing(Sub() frm.btnSave.PerformClick()))
        End Using
        Dim saved As New Logic.CompanySettings
        Assert.Equal(subject, saved.dpqCompleteEmailSubject)
        saved.dpqCompleteEmailSubject = before.dpqCompleteEmailSubject
        saved.Save()
    End Sub

    <Fact>
    Public Sub ServiceAgreementTemplateLoadsAndSavesTheTemplateAndEmailProgram()
        GUI.FormsRegistration.Register()
        Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
        mdi.Show()
        ' Opening the template window raises no modal box, so Closing returns an empty string.
        Assert.Equal("", Closing(Sub() mdi.ServiceAgreementTemplateEntryEditToolStripMenuItem.PerformClick()))
        Dim terms As String
        Using frm = CType(GUI.FormRegistry.Get("ServiceAgreementTemplateEntry"), GUI.ServiceAgreementTemplateEntry)
            Assert.Contains("Service Agreement", frm.doc.Rtf)
            terms = "Terms " & Guid.NewGuid().ToString("N").Substring(0, 6)
            ' The RTF is replaced with text holding a unique terms string, so the reloaded
            ' document can be matched.
            frm.doc.Rtf = "{\rtf1\ansi Service Agreement " & terms & "\par}"
            frm.txtEmailProgram.Text = "/usr/bin/mail"
            Assert.Equal("", Closing(Sub() frm.btnSave.PerformClick()))
        End Using
        ' A new instance built directly, not taken from the registry, reloads the stored template
        ' and e-mail program.
        Using frm As New GUI.ServiceAgreementTemplateEntry()
            frm.Show()
            Assert.Contains("Service Agreement " & terms, frm.doc.Rtf)
            Assert.Equal("/usr/bin/mail", frm.txtEmailProgram.Text)
        End Using
    End Sub
End Class
