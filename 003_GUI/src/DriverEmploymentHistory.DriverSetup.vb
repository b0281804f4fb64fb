Imports Logic

'What neither half of DriverEmploymentHistory has but both call: the driver it is opened for (SetDriverID, from the
'driver's employment history tab), the lists (employers, states, the driver's SPH release signatures), clearing the
'form, and the New/Save/Exit buttons.
Partial Public Class DriverEmploymentHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>Starts a new history row for the driver: the form is cleared and the driver's signatures listed.</summary>
    Public Sub SetDriverID(id As Long)
        ClearForm()
        DriverID = id
        Dim webAppId As Long = 0
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("SELECT ISNULL(WebAppID,0) AS WebAppID, ISNULL(ContractID,0) AS ContractID, ISNULL(LastName,'') AS LastName FROM Driver WHERE ID=@ID", conn)
            cmd.Parameters.AddWithValue("@ID", id)
            conn.Open()
            Using reader = cmd.ExecuteReader()
                If reader.Read() Then
                    webAppId = CLng(reader("WebAppID"))
                    ContractID = CLng(reader("ContractID"))
                    DriverLastName = CStr(reader("LastName"))
                End If
            End Using
        End Using
        LoadWepAppSigs(webAppId)
        LoadDocSigs(DriverID)
        NotSaved = False
    End Sub

    Private Sub ClearForm()
        LoadingHistory = True
        For Each ctl In _AllControls(Me)
            If TypeOf ctl Is TextBox Then ctl.Text = ""
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).SelectedIndex = -1
                If DirectCast(ctl, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then ctl.Text = ""
            End If
            If TypeOf ctl Is CheckBox Then DirectCast(ctl, CheckBox).Checked = False
            If TypeOf ctl Is DateTimePicker Then DirectCast(ctl, DateTimePicker).Value = Today
        Next
        LoadingHistory = False
        NotSaved = False
    End Sub

    Private Iterator Function _AllControls(parent As Control) As IEnumerable(Of Control)
        For Each ctl As Control In parent.Controls
            Yield ctl
            For Each child In _AllControls(ctl)
                Yield child
            Next
        Next
    End Function

    Private Sub LoadEmployers()
        _Fill(cmbEmployer, "SELECT ID, LegalName AS Name FROM Employer ORDER BY LegalName", 0, False)
    End Sub

    Private Sub LoadStates()
        cmbState.Items.Clear()
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("SELECT State FROM State ORDER BY State", conn)
            conn.Open()
            Using reader = cmd.ExecuteReader()
                Do While reader.Read()
                    cmbState.Items.Add(CStr(reader("State")))
                Loop
            End Using
        End Using
    End Sub

    ''' <summary>The SPH release signatures the driver gave in the web application (the first item is "none").</summary>
    Private Sub LoadWepAppSigs(webAppId As Long)
        _Fill(cmbWebAppSig, "SELECT SignatureId AS ID, ISNULL(Company,'') + ' - ' + CONVERT(varchar, SignatureId) AS Name FROM web_DriverApplicationSafetyHistory WHERE AppId=@ID AND SignatureId IS NOT NULL ORDER BY id", webAppId, True)
    End Sub

    ''' <summary>The driver's documents that can stand for a signed SPH release (the first item is "none").</summary>
    Private Sub LoadDocSigs(driverId As Long)
        _Fill(cmbDocSig, "SELECT ID, DocName AS Name FROM DocumentsNew WHERE ItemID=@ID AND CategoryID=3 ORDER BY ID DESC", driverId, True)
    End Sub

    Private Sub _Fill(cmb As ComboBox, sql As String, id As Long, withNone As Boolean)
        cmb.Items.Clear()
        If withNone Then cmb.Items.Add(New ListItem("", 0))
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@ID", id)
            conn.Open()
            Using reader = cmd.ExecuteReader()
                Do While reader.Read()
                    cmb.Items.Add(New ListItem(CStr(reader("Name") & ""), CInt(reader("ID"))))
                Loop
            End Using
        End Using
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveItem()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        SetDriverID(DriverID)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub
End Class
