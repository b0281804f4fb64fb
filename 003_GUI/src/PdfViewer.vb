''' <summary>
''' Shows a PDF in a docked web browser, either by navigating to a given file or by writing given
''' bytes to a time-stamped temp file and navigating to that.
''' </summary>
Public Class PdfViewer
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

        Dim tempFile As String = System.IO.Path.GetTempPath() + Now.ToString("yyyyMMddHHmmssff") + ".pdf"

        Using stream As New System.IO.FileStream(tempFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            stream.Write(pdfData, 0, pdfData.Length)
        End Using

        Me.wbDoc.Navigate(tempFile)
    End Sub

    Sub LoadDocument(pdfTitle As String, pdfFilename As String)
        Me.Text = pdfTitle
        Me.wbDoc.Navigate(pdfFilename)
    End Sub
End Class
