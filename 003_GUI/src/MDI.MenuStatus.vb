Partial Public Class MDI

    ''' <summary>
    ''' The dashboard or logo sits on the MDI itself, over the MDI client area: it shows only while no child window is
    ''' active, so the child windows are not hidden behind it.
    ''' </summary>
    Private Sub _SetMenuStatus(editUI As Control)
        editUI.Visible = (ActiveMdiChild Is Nothing)
    End Sub
End Class
