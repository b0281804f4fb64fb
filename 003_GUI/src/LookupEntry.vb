' A generic entry/edit form for one database table, driven by the table name, field list and usage
' pairs a subclass passes in. The constructor reads the table's column types with an empty SELECT
' and builds one input per field the table really has (drop-down, check box or text box), laid out
' between the ID box and the audit boxes. Loading a row fills each input by the column name
' embedded in its Name. Saving turns the inputs back into parameters and builds an INSERT or
' UPDATE with the same names, adding EnteredBy/EditedBy and their dates where the table has them.
' The picker's change handler is detached whenever the form changes the selection itself, so only
' user picks load rows.
Imports Logic

'The entry/edit screen of one lookup table, after CommodityHauledEntry: pick a row (or new), edit its name and the
'table's other columns, save, delete; the name is required. Each lookup screen names its table and columns.
Public Class LookupEntry
    Inherits Form

    Public Class Field
        Public Column As String
        Public Label As String
        Public ListSql As String    'a drop-down of (ID, text) rows when given, else a text box

        Public Sub New(column As String, label As String, Optional listSql As String = Nothing)
            Me.Column = column
            Me.Label = label
            Me.ListSql = listSql
        End Sub
    End Class

    Private ReadOnly _table As String
    Private ReadOnly _what As String
    Private ReadOnly _fields As Field()
    Private ReadOnly _usedBy As String()    'pairs: table, column that point at a row
    ''' <summary>
    ''' 0 for a new, unsaved row. LoadById and a successful insert set it to the row's ID.
    ''' </summary>
    Private _id As Integer
    ''' <summary>
    ''' Maps column name to .NET type, case-insensitively. It decides which fields get inputs and
    ''' how their text is converted on save.
    ''' </summary>
    Private _columns As Dictionary(Of String, Type)
    Private _monitor As SaveMonitor
    ''' <summary>
    ''' Only the editable field inputs, in field order. The first is the required name box that
    ''' validation checks.
    ''' </summary>
    Private ReadOnly _inputs As New List(Of Control)
    ''' <summary>
    ''' Kept as a delegate so the same handler can be removed and re-added around code that changes
    ''' the picker's selection.
    ''' </summary>
    Private _ddlSelect_SelectedIndexChanged As EventHandler

    Friend ddlSelect As New HintedComboBox With {.Location = New Point(58, 12), .Size = New Size(248, 21), .Strict = True,
        .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
    Friend GroupBox1 As New GroupBox With {.Location = New Point(12, 39)}
    Friend txtId As New TextBox With {.Enabled = False}
    Friend txtEntered As New TextBox With {.Enabled = False}
    Friend txtEdited As New TextBox With {.Enabled = False}
    Friend WithEvents btnNew As New Button With {.Text = "New"}
    Friend WithEvents btnSave As New Button With {.Text = "Save"}
    Friend WithEvents btnDelete As New Button With {.Text = "Delete"}
    Friend WithEvents btnExit As New Button With {.Text = "Exit"}
    Friend validator As New Validator

    Public Sub New()
        Me.New("", "", {})
    End Sub

    ''' <param name="fields">the first is the name (required)</param>
    Protected Sub New(table As String, what As String, fields As Field(), ParamArray usedBy As String())
        _table = table
        _what = what
        _fields = fields
        _usedBy = usedBy
        ' With no table name, nothing is read or built; the parameterless constructor relies on
        ' this.
        If table = "" Then Return
        ' Capitalizes the first letter of the description: "client type" gives the title "Client
        ' type Entry/Edit".
        Text = what.Substring(0, 1).ToUpper() & what.Substring(1) & " Entry/Edit"
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False

        _columns = _ReadColumns()
        Controls.Add(New Label With {.Text = "Select:", .AutoSize = True, .Location = New Point(12, 15)})
        Controls.Add(ddlSelect)
        Controls.Add(GroupBox1)

        Dim y = 19
        ' ID comes first and EnteredBy and EditedBy last, around the subclass fields. Rows start
        ' at y = 19 and step down 26 pixels each.
        For Each row In {New Field("ID", "ID:")}.Concat(fields).Concat({New Field("EnteredBy", "Entered By:"), New Field("EditedBy", "Edited By:")})
            ' A field whose column the table lacks gets no input; ID is always shown.
            If row.Column <> "ID" AndAlso Not _columns.ContainsKey(row.Column) Then Continue For
            Dim input As Control
            Select Case row.Column
                Case "ID" : input = txtId
                Case "EnteredBy" : input = txtEntered
                Case "EditedBy" : input = txtEdited
                Case Else
                    If row.ListSql IsNot Nothing Then
                        Dim ddl As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                        ' The blank first entry has ID 0, which _Value saves as NULL.
                        ddl.Items.Add(New ListItem("", 0))
                        For Each item In _Query(row.ListSql)
                            ddl.Items.Add(New ListItem(Conversion.ToString(item(1)), Conversion.ToInteger(item(0))))
                        Next
                        input = ddl
                    ElseIf _columns(row.Column) Is GetType(Boolean) Then
                        input = New CheckBox
                    Else
                        input = New TextBox
                    End If
                    ' The Name "txt" plus the column is how save and load recover each input's
                    ' column, and how a subclass can reach an input.
                    input.Name = "txt" & row.Column
                    _inputs.Add(input)
            End Select
            GroupBox1.Controls.Add(New Label With {.Text = row.Label, .AutoSize = True, .Location = New Point(6, y + 3)})
            input.Location = New Point(110, y)
            input.Size = New Size(213, 20)
            GroupBox1.Controls.Add(input)
            y += 26
        Next
        ' The group box is sized to the last row's position plus a small margin, and the buttons
        ' are placed under it.
        GroupBox1.Size = New Size(329, y + 4)
        Dim x = 12
        For Each btn In {btnNew, btnSave, btnDelete, btnExit}
            btn.Location = New Point(x, GroupBox1.Bottom + 8)
            btn.Size = New Size(75, 23)
            Controls.Add(btn)
            x += 85
        Next
        ClientSize = New Size(353, btnExit.Bottom + 12)
        ' Only the first input gets the live required check; at least one field must exist in the
        ' table for _inputs(0) to be there.
        AddHandler _inputs(0).TextChanged, AddressOf txtName_TextChanged

        _ddlSelect_SelectedIndexChanged = AddressOf ddlSelect_SelectedIndexChanged
        ' _FillList attaches the selection handler only after the list is built.
        _FillList()
        ' Without the Administrative Item Entry/Edit permission the form closes, at once if its
        ' handle exists, otherwise as soon as it is first shown.
        UpdatePerPermissions(User.Current.GeneratePermissionFunc())
        _monitor = New SaveMonitor(Me, GroupBox1)
    End Sub

    Private Function _ReadColumns() As Dictionary(Of String, Type)
        Dim result As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' TOP 0 returns no rows but still reports each column's name and type.
            Using cmd As New SqlCommand("SELECT TOP 0 * FROM " & _table, cn)
                Using reader = cmd.ExecuteReader()
                    For i = 0 To reader.FieldCount - 1
                        result(reader.GetName(i)) = reader.GetFieldType(i)
                    Next
                End Using
            End Using
        End Using
        Return result
    End Function

    Private Function _Query(sql As String, ParamArray parameters As SqlParameter()) As List(Of Object())
        Dim rows As New List(Of Object())
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddRange(parameters)
                Using reader = cmd.ExecuteReader()
                    While reader.Read()
                        ' Each row's values go into a new array, so every row stays intact after
                        ' the reader moves on.
                        Dim values(reader.FieldCount - 1) As Object
                        reader.GetValues(values)
                        rows.Add(values)
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    Private Sub _FillList()
        ' Detaching the handler keeps the rebuild and reselection from loading a row.
        RemoveHandler ddlSelect.SelectedIndexChanged, _ddlSelect_SelectedIndexChanged
        ddlSelect.Items.Clear()
        ddlSelect.Items.Add(New ListItem("", 0))
        ' Picker entries are the first field's values sorted by that field, after a blank entry
        ' with ID 0 for a new row.
        For Each row In _Query("SELECT ID, " & _fields(0).Column & " FROM " & _table & " ORDER BY " & _fields(0).Column)
            ddlSelect.Items.Add(New ListItem(Conversion.ToString(row(1)), Conversion.ToInteger(row(0))))
        Next
        ' The current _id is selected again after the rebuild.
        ddlSelect.SelectId(_id, True)
        AddHandler ddlSelect.SelectedIndexChanged, _ddlSelect_SelectedIndexChanged
    End Sub

    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The monitor is Nothing on a form built without a table, so such a form closes without
        ' asking.
        If _monitor IsNot Nothing AndAlso _monitor.Edited Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the " & _what & ".  Do you want to close without saving?", Nothing)
            If Not YesNoPrompt.Choice Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this " & _what & "?", Nothing)
        If YesNoPrompt.Choice Then
            Try
                ' _usedBy is read two entries at a time, table then column. The first table with
                ' any matching rows stops the delete, and its count appears in the message.
                For i = 0 To _usedBy.Length - 2 Step 2
                    Dim count = Conversion.ToInteger(_Query("SELECT COUNT(*) FROM " & _usedBy(i) & " WHERE " & _usedBy(i + 1) & "=@id", New SqlParameter("id", _id))(0)(0))
                    ' Caught below as InvalidOperationException, so the user sees a plain Cannot
                    ' Delete message instead of the general error handler.
                    If count > 0 Then Throw New InvalidOperationException($"It is still used by {count} {_usedBy(i)} record(s).")
                Next
                _Query("DELETE FROM " & _table & " WHERE ID=@id", New SqlParameter("id", _id))
                ' After deleting, the form returns to a blank new row, and the picker is rebuilt
                ' without the removed entry.
                LoadNew()
                _FillList()
            Catch ex As InvalidOperationException
                MessageError.ShowDialog("Cannot Delete", ex.Message)
            Catch ex As Exception
                Me.HandleException("Error deleting " & _what, ex)
            End Try
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        LoadNew()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not _Validate() Then Return

        Try
            ' An existing row with no edits is not written. A new row is saved even when
            ' untouched, as long as the name passed validation.
            If _id > 0 AndAlso Not _monitor.Edited Then
                MessageInformation.ShowDialog("Unsaved", "There are no changes to save.")
                Return
            End If
            Dim names As New List(Of String)
            Dim parameters As New List(Of SqlParameter)
            For i = 0 To _inputs.Count - 1
                ' Each input's column is found again from its Name, so @p0 belongs to the first
                ' input, @p1 to the second, and so on.
                names.Add(_fields.First(Function(f) "txt" & f.Column = _inputs(i).Name).Column)
                parameters.Add(New SqlParameter("p" & i, _Value(names(i), _inputs(i))))
            Next
            ' An insert stamps EnteredBy and EditedBy, an update only EditedBy, each only if the
            ' table has it. The matching Date column is set to GETDATE() when it exists.
            Dim stamps = If(_id = 0, {"EnteredBy", "EditedBy"}, {"EditedBy"}).Where(Function(c) _columns.ContainsKey(c)).ToList()
            Dim dates = stamps.Select(Function(c) c.Replace("By", "Date")).Where(Function(c) _columns.ContainsKey(c)).ToList()
            parameters.Add(New SqlParameter("by", User.Current.username))
            parameters.Add(New SqlParameter("id", _id))
            If _id = 0 Then
                ' Column names are bracketed, and SCOPE_IDENTITY in the same batch returns the new
                ' row's ID. For inputs Name and Description on a table with all stamp columns,
                ' this reads INSERT INTO T ([Name], [Description], [EnteredBy], [EditedBy],
                ' [EnteredDate], [EditedDate]) VALUES (@p0, @p1, @by, @by, GETDATE(), GETDATE()).
                Dim row = _Query("INSERT INTO " & _table & " (" & String.Join(", ", names.Concat(stamps).Concat(dates).Select(Function(n) "[" & n & "]")) & ") VALUES (" &
                    String.Join(", ", names.Select(Function(n, i) "@p" & i).Concat(stamps.Select(Function(s) "@by")).Concat(dates.Select(Function(d) "GETDATE()"))) &
                    "); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", parameters.ToArray())
                _id = Conversion.ToInteger(row(0)(0))
            Else
                ' The update sets the same @p parameters plus the EditedBy stamp. @id is added for
                ' both statements, and the insert simply leaves it unused.
                _Query("UPDATE " & _table & " SET " & String.Join(", ", names.Select(Function(n, i) "[" & n & "]=@p" & i).Concat(stamps.Select(Function(s) "[" & s & "]=@by")).Concat(dates.Select(Function(d) "[" & d & "]=GETDATE()"))) &
                    " WHERE ID=@id", parameters.ToArray())
            End If
            _monitor.SignalSave(btnSave)
            ' Rebuilding the list shows a new or renamed entry, and LoadById reloads the row so
            ' the audit boxes show the new stamps.
            _FillList()
            LoadById(_id)
        Catch ex As Exception
            Me.HandleException("Error saving " & _what & ".", ex)
        End Try
    End Sub

    'The input's value as its column's type wants it ("" -> NULL for numbers and dates).
    Private Function _Value(column As String, input As Control) As Object
        ' A drop-down's 0 entry becomes NULL, and any other entry gives its ID; a check box always
        ' gives its Boolean.
        If TypeOf input Is ComboBox Then
            Dim id = CType(input, ComboBox).SelectedId()
            Return If(id = 0, DBNull.Value, CObj(id))
        End If
        If TypeOf input Is CheckBox Then Return CType(input, CheckBox).Checked
        Dim type = _columns(column)
        ' Text columns keep the text as typed, blank included, after the screen's Transform.
        If type Is GetType(String) Then Return Transform(column, input.Text)
        If input.Text.Trim = "" Then Return DBNull.Value
        ' Other types are converted from the trimmed text. Text that doesn't fit the type throws,
        ' and the save handler reports it.
        Return Convert.ChangeType(input.Text.Trim, type)
    End Function

    'A text column's value as it is stored (a screen changes it for its special columns).
    Protected Overridable Function Transform(column As String, text As String) As Object
        Return text
    End Function

    Private Sub ddlSelect_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim rowId = ddlSelect.SelectedId
        If rowId = 0 Then
            LoadNew()
        Else
            LoadById(rowId)
        End If
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs)
        ' The live form of _Validate's rule: Save is enabled only while the name holds non-blank
        ' text.
        validator.SetError(_inputs(0), If(_inputs(0).Text.Trim.Length = 0, "required", Nothing))
        btnSave.Enabled = Not validator.HasErrors()
    End Sub

    Public Sub LoadById(rowId As Integer)
        btnNew.Enabled = True
        btnDelete.Enabled = True

        ' _id is set before the read, so _FillData reselects this row in the picker.
        _id = rowId
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT * FROM " & _table & " WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", rowId)
                Using reader = cmd.ExecuteReader()
                    If reader.Read() Then
                        ' The lambda reads from the open reader, so _FillData has to run inside
                        ' this Using block.
                        _FillData(Function(column) reader(column))
                    End If
                End Using
            End Using
        End Using
        ' Resetting after the fill makes the loaded values the unedited state that Edited compares
        ' against.
        _monitor.Reset()
    End Sub

    Public Sub LoadNew()
        btnNew.Enabled = False
        btnDelete.Enabled = False

        _id = 0
        ' Every column reads as DBNull for a new row, which blanks the inputs and leaves each
        ' audit box showing only " - ".
        _FillData(Function(column) DBNull.Value)
        _monitor.Reset()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Administrative Item Entry/Edit") Then
            If IsHandleCreated Then Me.Close() Else AddHandler Me.Shown, Sub(s, ev) Me.Close()
        End If
    End Sub

    Private Sub _FillData(value As Func(Of String, Object))
        RemoveHandler ddlSelect.SelectedIndexChanged, _ddlSelect_SelectedIndexChanged
        ddlSelect.SelectId(_id, True)

        txtId.Text = _id
        For Each ctl In _inputs
            ' Substring(3) strips the "txt" prefix to get the column name back.
            Dim v = value(ctl.Name.Substring(3))
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).SelectId(Conversion.ToInteger(v), True)
            ElseIf TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = Conversion.ToBoolean(v)
            Else
                ctl.Text = Conversion.ToString(v)
            End If
        Next
        ' Each audit box shows the user and date together, as "name - date".
        If _columns.ContainsKey("EnteredBy") Then txtEntered.Text = Conversion.ToString(value("EnteredBy")) & " - " & Conversion.ToString(value("EnteredDate"))
        If _columns.ContainsKey("EditedBy") Then txtEdited.Text = Conversion.ToString(value("EditedBy")) & " - " & Conversion.ToString(value("EditedDate"))

        ' Re-validating sets the Save button for the name just loaded.
        _Validate()
        AddHandler ddlSelect.SelectedIndexChanged, _ddlSelect_SelectedIndexChanged
    End Sub

    Private Function _Validate() As Boolean
        validator.Clear()

        If _inputs(0).Text.Trim.Length = 0 Then validator.SetError(_inputs(0), "required")

        btnSave.Enabled = Not validator.HasErrors()
        Return Not validator.HasErrors()
    End Function
End Class
