' Provides an entry form for creating or editing one registration document belonging to a
' contract. The caller first runs LoadById or LoadNew; either one builds a RegistrationDoc and
' copies its fields into the controls through _FillData. Saving validates the form, copies the
' control values back with _GetUserEdits, saves through the document object, reloads it, and then
' invokes onChange so the caller can refresh. The blank first entry in the type list counts as a
' missing type and keeps Save disabled.
Imports Logic

Public Class RegistrationDocumentEntry
    ''' <summary>
    ''' These are shared across every instance, so each load through _FillData overwrites the ids
    ''' that all forms see.
    ''' </summary>
    Public Shared _ContractId As Long
    Public Shared _RegistrationDocumentId As Long
    Private _doc As RegistrationDoc
    Private _monitor As SaveMonitor
    Public Delegate Sub OnChangeDelegate()
    ''' <summary>
    ''' This is an optional callback. It runs only after a save succeeds.
    ''' </summary>
    Public Property onChange() As OnChangeDelegate
    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ddlDocType.Items.AddRange((New ListItem() {New ListItem("", 0)}).Union(
                                  RegistrationDocType.List().Select(Function(type) New ListItem(type.Value, type.Key))
                                ).ToArray)

        UpdatePerPermissions(User.current.GeneratePermissionFunc)

        'use this to monitor all controls that effect saving
        _monitor = New SaveMonitor(Me, Nothing)
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        LoadNew(_doc.contractID)
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If Not _Validate() Then Return
        Try
            _GetUserEdits()
            If _doc.id > 0 Then
                ' Only stored records (id > 0) are compared with a fresh copy from the store, so a
                ' new document always saves.
                If _doc.IsEqualTo(New RegistrationDoc(_doc.id)) Then
                    MessageInformation.ShowDialog("Unsaved", "There are no changes to save.")
                    Return
                End If
            End If
            _doc.Save(User.current.username)
            _monitor.SignalSave(btnSave)
            ' The reload also writes the stored values back into the controls and re-enables New.
            LoadById(_doc.id)   'needed to get new row audit columns from db
            onChange?.Invoke()
        Catch ex As Exception
            Me.HandleException("Error saving registration document.", ex)
        End Try
    End Sub
    Private Sub ddlDocType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlDocType.SelectedIndexChanged
        validator.SetError(ddlDocType, If(ddlDocType.SelectedIndex <> 0, Nothing, "required"))
        btnSave.Enabled = Not validator.HasErrors()
    End Sub
    'to be called from form that calls this one. Sets contract id and num useful when displaying data
    Public Sub LoadById(ByVal docId As Integer)
        _doc = New RegistrationDoc(docId)
        _FillData()
        btnNew.Enabled = True
    End Sub
    ''' <summary>
    ''' The contract id is the only field preset here. Everything else comes from an empty
    ''' RegistrationDoc.
    ''' </summary>
    Public Sub LoadNew(ByVal contractId As Integer)
        _doc = New RegistrationDoc()
        _doc.contractID = contractId
        _FillData()
        ' This runs after _FillData, so a new document's expiration shows today instead of the
        ' empty document's date.
        dtExpiration.Value = Today
        btnNew.Enabled = False
    End Sub
    Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))
        If Not permFunc("Registration Document Entry/Edit") Then
            ' Before the form has a handle it can't close yet, so closing is deferred until it is
            ' first shown.
            If Me.IsHandleCreated Then Me.Close() Else AddHandler Me.Shown, Sub(s, ev) Me.Close()
        Else

        End If
    End Sub

    Private Sub _FillData()
        With _doc
            _ContractId = .contractID
            _RegistrationDocumentId = .id
            txtDocID.Text = .id
            txtContractID.Text = .contractID
            ddlDocType.SelectId(.typeId, True)
            ' Clip here pairs with Unclip in _GetUserEdits. Changing one conversion without the
            ' other would alter dates on save.
            dtExpiration.Value = .expDate.Clip()
            txtNotes.Text = .notes
            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
            chkArchive.Checked = .Archvie
        End With
    End Sub
    Private Sub _GetUserEdits()
        With _doc
            .typeId = ddlDocType.SelectedId()
            .expDate = dtExpiration.Value.Unclip()
            .notes = txtNotes.Text
            .Archvie = chkArchive.Checked
        End With
    End Sub
    Private Function _Validate() As Boolean
        validator.Clear()
        ' Validation fails only when the type is left at the blank entry. Notes and the date can
        ' be anything.
        If ddlDocType.SelectedIndex = 0 Then validator.SetError(ddlDocType, "required")
        btnSave.Enabled = Not validator.HasErrors()
        Return Not validator.HasErrors()
    End Function

    Private Sub btnViewDocuments_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' This counts rows in the document manager's Documents table whose InspectionId matches the id
    ''' shown in txtDocID.
    ''' </summary>
    Sub CheckIfHasDocuments()
        Using cmd As New SqlClient.SqlCommand
            Dim TypeID As Long
            Using cs As New SqlClient.SqlConnection(Database.DocumentMannagerConnectionString("RoadSideInspections"))
                cs.Open()
                cmd.Connection = cs
                cmd.CommandText = "Select Count(ID) from Documents where InspectionId = @InspectionId"
                cmd.Parameters.Add(New SqlClient.SqlParameter("@InspectionId", SqlDbType.BigInt)).Value = txtDocID.Text

                TypeID = cmd.ExecuteScalar
            End Using
        End Using
        Return
    End Sub

    Private Sub chkArchive_CheckedChanged(sender As Object, e As EventArgs) Handles chkArchive.CheckedChanged
        ' An archived document locks its expiration date. Unchecking Archive makes it editable
        ' again.
        If chkArchive.Checked = True Then
            dtExpiration.Enabled = False
        Else
            dtExpiration.Enabled = True
        End If
    End Sub
End Class
