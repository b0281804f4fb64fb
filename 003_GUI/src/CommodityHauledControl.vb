''' <summary>
''' A one-line picker of several items of a list plus free-text others: the box shows the choice, a click on it opens
''' a checked list with a line for the others. The client and prospect info tabs use it for the commodities hauled and
''' the operation classifications.
''' </summary>
Public MustInherit Class PickListControl
    Inherits UserControl

    Friend WithEvents txtChoice As New TextBox With {.ReadOnly = True, .Dock = DockStyle.Fill, .Cursor = Cursors.Hand}
    Private _ids As New List(Of Integer)
    Private _others As New List(Of String)

    Protected MustOverride Function ListItems() As IEnumerable(Of KeyValuePair(Of Integer, String))

    Sub New()
        Me.Controls.Add(txtChoice)
        Me.Height = 20
    End Sub

    Public Property SelectedIds As List(Of Integer)
        Get
            Return _ids.ToList()
        End Get
        Set(value As List(Of Integer))
            _ids = If(value, New List(Of Integer)).ToList()
            _ShowChoice()
        End Set
    End Property

    Public Property SelectedOthers As List(Of String)
        Get
            Return _others.ToList()
        End Get
        Set(value As List(Of String))
            _others = If(value, New List(Of String)).ToList()
            _ShowChoice()
        End Set
    End Property

    ''' <summary>The first chosen item (0 for none); setting it chooses that one item alone.</summary>
    Public Property SelectedId As Integer
        Get
            Return If(_ids.Count > 0, _ids(0), 0)
        End Get
        Set(value As Integer)
            _ids = If(value = 0, New List(Of Integer), New List(Of Integer) From {value})
            _ShowChoice()
        End Set
    End Property

    Private Sub _ShowChoice()
        If DesignMode OrElse (_ids.Count = 0 AndAlso _others.Count = 0) Then
            txtChoice.Text = ""
            Return
        End If
        Dim names = ListItems().Where(Function(item) _ids.Contains(item.Key)).Select(Function(item) item.Value)
        txtChoice.Text = String.Join(", ", names.Concat(_others))
    End Sub

    Private Sub txtChoice_Click(sender As Object, e As EventArgs) Handles txtChoice.Click
        Using picker As New Form With {.Text = "Choose", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent,
                                       .ClientSize = New Size(300, 330), .MinimizeBox = False, .MaximizeBox = False}
            Dim lst As New CheckedListBox With {.Location = New Point(8, 8), .Size = New Size(284, 240), .CheckOnClick = True}
            For Each item In ListItems()
                lst.Items.Add(New ListItem(item.Value, item.Key), _ids.Contains(item.Key))
            Next
            Dim txtOthers As New TextBox With {.Location = New Point(8, 268), .Width = 284, .Text = String.Join(", ", _others)}
            Dim btnOk As New Button With {.Text = "OK", .Location = New Point(212, 296), .DialogResult = DialogResult.OK}
            picker.Controls.AddRange({lst, New Label With {.Text = "Others (comma separated)", .Location = New Point(8, 250), .AutoSize = True}, txtOthers, btnOk})
            picker.AcceptButton = btnOk
            If picker.ShowDialog(Me.FindForm()) <> DialogResult.OK Then Return
            _ids = lst.CheckedItems.Cast(Of ListItem).Select(Function(item) item.Value).ToList()
            _others = txtOthers.Text.Split(","c).Select(Function(text) text.Trim).Where(Function(text) text <> "").ToList()
            _ShowChoice()
        End Using
    End Sub
End Class

''' <summary>The commodities a client hauls (CommodityHauled) and others typed in.</summary>
Public Class CommodityHauledControl
    Inherits PickListControl

    Protected Overrides Function ListItems() As IEnumerable(Of KeyValuePair(Of Integer, String))
        Return Logic.CommodityHauled.List()
    End Function
End Class
