' Checks that the prospect window refuses an empty prospect, then saves one with a name and a
' reference and shows both again after reopening by id. It then checks that the staff window
' refuses a nameless entry, calls onChange after a good save, and stores the staff under that
' prospect.
Imports Xunit

'The prospect window and the prospect staff window (the client staff window on ProspectStaff).
Public Class ProspectFormTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    ''' <summary>
    ''' Returns the highest ID among rows with the given name, which is the row this run just saved
    ''' even when earlier runs used the same name. The table name is joined into the SQL text, so
    ''' only fixed names are passed in.
    ''' </summary>
    Private Shared Function _LastId(table As String, name As String) As Integer
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT MAX(ID) FROM " & table & " WHERE Name=@name", cn)
            cmd.Parameters.AddWithValue("name", name)
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    <Fact>
    Public Sub ProspectAndItsStaffAreSavedAndReopened()
        Dim frm As New GUI.ProspectEntry()
        frm.LoadNew()
        Assert.False(frm.Save())
        frm.txtName.Text = "Prospect Test Lines"
        frm.txtReference.Text = "trade show"
        Assert.True(frm.Save())
        Dim prospectId = _LastId("Prospect", "Prospect Test Lines")
        Dim reopened As New GUI.ProspectEntry()
        reopened.LoadById(prospectId)
        Assert.Equal("Prospect Test Lines", reopened.txtName.Text)
        Assert.Equal("trade show", reopened.txtReference.Text)

        Dim staff As New GUI.ProspectClientStaffEntry()
        Dim told = False
        ' The flag records whether the staff window called onChange after saving.
        staff.onChange = Sub() told = True
        staff.LoadNew(prospectId)
        Assert.False(staff.Save())
        staff.txtName.Text = "Pat Owner"
        Assert.True(staff.Save())
        Assert.True(told)
        Assert.Equal(prospectId, New Logic.ProspectStaff(_LastId("ProspectStaff", "Pat Owner")).prospectID)
    End Sub
End Class
