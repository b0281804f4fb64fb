''' <summary>A dated note on a contract: the note is required. Opened by the Search Navigator over the contract.</summary>
Public Class ContractNotesEntry
    Inherits EntryForm

    Private _note As Logic.ContractNote
    Private _monitor As SaveMonitor

    Friend dtNoteDate As DateTimePicker = AddField("Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend txtNote As TextBox = AddField("Note", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 160)

    Sub New()
        Me.Text = "Contract Note"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(noteId As Integer)
        _note = New Logic.ContractNote(noteId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        _note = New Logic.ContractNote With {.contractID = contractId, .noteDate = Date.Today}
        _FillData()
    End Sub

    Private Sub _FillData()
        SetDate(dtNoteDate, _note.noteDate)
        txtNote.Text = _note.note
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while the note is empty.</summary>
    Public Function Save() As Boolean
        If Not Require(txtNote, txtNote.Text.Trim.Length > 0) Then Return False
        Try
            _note.noteDate = GetDate(dtNoteDate)
            _note.note = txtNote.Text
            _note.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving contract note.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
