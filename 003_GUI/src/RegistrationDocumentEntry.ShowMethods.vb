Partial Public Class RegistrationDocumentEntry
    ' The Search Navigator and the calendar (C#) call these late-bound (My.Forms), which can't reach the extension methods of the same names.
    Public Sub ShowNormal()
        FormExtensions.ShowNormal(Me)
    End Sub

    Public Sub ShowModal(parent As Form)
        FormExtensions.ShowModal(Me, parent)
    End Sub
End Class
