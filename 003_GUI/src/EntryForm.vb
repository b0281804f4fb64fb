''' <summary>
''' Base of the plain entry windows written without the designer: a column of labelled fields over Save and Close,
''' a Validator for the required fields, and the Show calls the C# screens make on them late-bound through My.Forms
''' (a late-bound call can't reach the extension methods of the same names).
''' </summary>
Public Class EntryForm
    Inherits Form

    Friend WithEvents btnSave As New Button With {.Text = "Save", .Size = New Size(80, 26)}
    Friend WithEvents btnClose As New Button With {.Text = "Close", .Size = New Size(80, 26)}
    Friend validator As New Validator
    Private _top As Integer = 12
    Private _host As Control

    ''' <summary>Where AddField puts the next fields (the window itself unless a page is given).</summary>
    Protected Sub FieldsOn(host As Control)
        _host = host
        _top = 12
    End Sub

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>Puts the control under the previous one, labelled on its left, and returns it.</summary>
    Protected Function AddField(Of T As Control)(label As String, ctl As T, Optional height As Integer = 0) As T
        Dim host = If(_host, CType(Me, Control))
        host.Controls.Add(New Label With {.Text = label, .Location = New Point(12, _top + 3), .Size = New Size(130, 20)})
        ctl.Location = New Point(145, _top)
        If TypeOf ctl IsNot CheckBox Then ctl.Width = 260
        If height > 0 Then ctl.Height = height
        host.Controls.Add(ctl)
        _top += ctl.Height + 6
        Return ctl
    End Function

    ''' <summary>Places Save and Close under the fields and sizes the window to them.</summary>
    Protected Sub EndFields()
        btnSave.Location = New Point(237, _top + 6)
        btnClose.Location = New Point(325, _top + 6)
        Me.Controls.Add(btnSave)
        Me.Controls.Add(btnClose)
        Me.AcceptButton = btnSave
        Me.ClientSize = New Size(420, _top + 44)
    End Sub

    ''' <summary>Marks the field when empty; True when it has a value.</summary>
    Protected Function Require(ctl As Control, hasValue As Boolean) As Boolean
        validator.SetError(ctl, If(hasValue, Nothing, "required"))
        Return hasValue
    End Function

    Protected Shared Sub SetDate(dt As DateTimePicker, value As Date)
        dt.Checked = (value <> Logic.DateExtensions.NullDate AndAlso value.Year > 1900)
        If dt.Checked Then dt.Value = value
    End Sub

    Protected Shared Function GetDate(dt As DateTimePicker) As Date
        Return If(dt.Checked, dt.Value.Date, Logic.DateExtensions.NullDate)
    End Function

    ''' <summary>Fills the list with a blank row and the given id -> name pairs, then selects the id.</summary>
    Protected Shared Sub FillList(ddl As ComboBox, items As IEnumerable(Of KeyValuePair(Of Integer, String)), selected As Integer)
        ddl.Items.Clear()
        ddl.Items.Add(New ListItem("", 0))
        For Each item In items
            ddl.Items.Add(New ListItem(item.Value, item.Key))
        Next
        ddl.SelectId(selected)
    End Sub

    Public Sub ShowModal(parent As Form)
        FormExtensions.ShowModal(Me, parent)
    End Sub

    Public Sub ShowNormal()
        FormExtensions.ShowNormal(Me)
    End Sub

    Public Sub ShowDefault()
        FormExtensions.ShowDefault(Me)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
