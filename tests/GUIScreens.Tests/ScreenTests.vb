Imports Xunit

'The screens that only the main menu opens, as the signed-in admin uses them.
Public Class ScreenTests

    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    'Answers the modal dialog the action opens: Yes to a question; any other dialog (an error) is closed and kept.
    Private Shared Function Answering(action As Action) As String
        Dim other As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms
                                       If Not frm.Modal Then Continue For
                                       If TypeOf frm Is GUI.YesNoPrompt Then
                                           frm.DialogResult = DialogResult.Yes
                                       Else
                                           other = frm.Text & ": " & String.Join(" ", frm.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                           frm.DialogResult = DialogResult.Cancel
                                       End If
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        Return other
    End Function

    Private Shared Function MakeName(id As Integer) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT Name FROM VehicleMake WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub LookupEntryAddsEditsDeletesAndRefusesAnEmptyName()
        Using frm As New GUI.VehicleMakeEntry()
            frm.Show()
            frm.LoadNew()
            Dim txtName = frm.GroupBox1.Controls("txtName")
            Assert.False(frm.btnSave.Enabled)

            txtName.Text = "Kenworth " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Assert.True(frm.btnSave.Enabled)
            Assert.Null(Answering(Sub() frm.btnSave.PerformClick()))
            Dim id = CInt(frm.txtId.Text)
            Assert.True(id > 0)
            Assert.Equal(txtName.Text, MakeName(id))

            txtName.Text = ""
            Assert.False(frm.btnSave.Enabled)
            txtName.Text = "Peterbilt"
            Assert.Null(Answering(Sub() frm.btnSave.PerformClick()))
            Assert.Equal("Peterbilt", MakeName(id))

            Assert.Null(Answering(Sub() frm.btnDelete.PerformClick()))
            Assert.Null(MakeName(id))
            Assert.Equal("0", frm.txtId.Text)
        End Using
    End Sub

End Class
