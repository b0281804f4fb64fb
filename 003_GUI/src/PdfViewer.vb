''' <summary>
''' Shows a PDF in a docked web browser, either by navigating to a given file or by writing given
''' bytes to a time-stamped temp file and navigating to that.
''' </summary>
Public Class PdfViewer
    Private lastTempFile As String

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

    Sub LoadDocument(pdfTitle As String, pdfData As Byte())
        Me.wbDoc.Navigate("about:blank")

        ' Pumps messages until the blank page has finished loading, before the new file is written
        ' and shown.
        While wbDoc.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While

        Me.Text = pdfTitle

        DeleteLastTempFile()

        Dim tempFile As String = System.IO.Path.GetTempPath() + Now.ToString("yyyyMMddHHmmssff") + ".pdf"

        Using stream As New System.IO.FileStream(tempFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            stream.Write(pdfData, 0, pdfData.Length)
        End Using

        lastTempFile = tempFile
        Me.wbDoc.Navigate(tempFile)
    End Sub

    Private Sub DeleteLastTempFile()
        If lastTempFile Is Nothing Then Return
        Try
            System.IO.File.Delete(lastTempFile)
        Catch ex As System.IO.IOException
        Catch ex As UnauthorizedAccessException
        End Try
        lastTempFile = Nothing
    End Sub

    Private Sub PdfViewer_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        DeleteLastTempFile()
    End Sub

    Sub LoadDocument(pdfTitle As String, pdfFilename As String)
        Me.Text = pdfTitle
        Me.wbDoc.Navigate(pdfFilename)
    End Sub
End Class
