''' <summary>
''' Keeps named Boolean flags in a form's Tag and uses them to show forms inside MDI. ShowModal
''' imitates a modal dialog by disabling the parent until the child closes.
''' </summary>
Friend Module FormExtensions
    <Runtime.CompilerServices.Extension>
    Public Function GetFlag(ByVal frm As Form, ByVal name As String) As Boolean
        ' False comes back when Tag is empty, holds another type, or lacks the name.
        If frm.Tag IsNot Nothing AndAlso TypeOf (frm.Tag) Is Dictionary(Of String, Boolean) Then
            Dim dic As Dictionary(Of String, Boolean) = frm.Tag
            If dic.ContainsKey(name) Then Return dic(name)
        End If
        Return False
    End Function
    <Runtime.CompilerServices.Extension>
    Public Sub SetFlag(ByVal frm As Form, ByVal name As String, ByVal value As Boolean)
        ' Tag must be Nothing or already this dictionary; any other value makes DirectCast throw.
        If frm.Tag Is Nothing Then frm.Tag = New Dictionary(Of String, Boolean)
        DirectCast(frm.Tag, Dictionary(Of String, Boolean))(name) = value
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub ShowModal(ByVal frm As Form, ByVal parent As Form)
        ' For a parent other than MDI, the parent stays disabled until the child's FormClosed
        ' fires. It is re-enabled then only if its isBusy flag is unset, and hasChild marks the
        ' open child meanwhile.
        If parent IsNot MDI Then
            AddHandler frm.FormClosed, Sub(sender As Object, e As EventArgs)
                                           If Not GetFlag(parent, "isBusy") Then
                                               parent.Enabled = True
                                               parent.BringToFront()
                                           End If
                                           SetFlag(parent, "hasChild", False)
                                       End Sub
            SetFlag(parent, "hasChild", True)
            parent.Enabled = False
        End If
        ShowNormal(frm)
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub ShowDefault(ByVal frm As Form)
        frm.MdiParent = MDI
        frm.Show()
        frm.BringToFront()
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub ShowNormal(ByVal frm As Form)
        ' Setting the window state first means a form left minimized or maximized is shown at
        ' normal size.
        frm.WindowState = FormWindowState.Normal
        ShowDefault(frm)
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub UpdatePerPermissions(ByVal frm As Form, ByVal permFunc As Func(Of String, Boolean))
    End Sub
End Module
