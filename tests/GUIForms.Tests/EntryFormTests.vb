Imports Xunit

'The contract window and the entry windows the Search Navigator opens over it, against the SQL stand-in.
Public Class EntryFormTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    <Fact>
    Public Sub ContractIsCreatedAndReopenedAndRefusedWithoutClientName()
        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        frm.LoadNew()
        Assert.False(frm.Save())
        Assert.Equal(0L, GUI.ServiceContractEntry_OBDAVIO._ContractId)

        frm.txtClientName.Text = "Forms Test Haulers"
        frm.txtCity.Text = "Baton Rouge"
        Assert.True(frm.Save())
        Dim id = CInt(GUI.ServiceContractEntry_OBDAVIO._ContractId)
        Assert.True(id > 0)

        Dim reopened As New GUI.ServiceContractEntry_OBDAVIO()
        reopened.LoadById(id)
        Assert.Equal("Forms Test Haulers", reopened.txtClientName.Text)
        Assert.Equal("Baton Rouge", reopened.txtCity.Text)
        Assert.Equal("Service Contract - Forms Test Haulers - " & id, reopened.Text)
    End Sub

    <Fact>
    Public Sub AccidentOpenedThroughMyFormsAsTheSearchNavigatorDoesSavesAChange()
        GUI.FormsRegistration.Register()
        Dim entry As Object = GUI.FormRegistry.Get("AccidentEntry")
        Dim typed = CType(entry, GUI.AccidentEntry)
        entry.LoadNew(4242)
        typed.txtDescription.Text = "Rear-ended at a light"
        Assert.False(entry.Save())

        typed.dtAccidentDate.Checked = True
        typed.dtAccidentDate.Value = New Date(2026, 3, 4)
        Assert.True(entry.Save())
        Dim id = CInt(GUI.AccidentEntry._AccidentId)

        Dim reopened As New GUI.AccidentEntry()
        reopened.LoadById(id)
        Assert.Equal(4242L, GUI.AccidentEntry._ContractId)
        Assert.Equal(New Date(2026, 3, 4), reopened.dtAccidentDate.Value.Date)
        Assert.Equal("Rear-ended at a light", reopened.txtDescription.Text)
    End Sub
End Class
