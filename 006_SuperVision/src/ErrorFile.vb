'A file from SuperVision that could not be parsed or handled, with the exception it raised.
Public Class ErrorFile
    ''' <summary>
    ''' This is always an UnprocessedFile, even when the failure happened after the file had been
    ''' parsed into a more specific type.
    ''' </summary>
    Public Property File As UnprocessedFile
    Public Property Exception As Exception

    Public Sub New(file As UnprocessedFile, ex As Exception)
        Me.File = file
        Me.Exception = ex
    End Sub

    ''' <summary>
    ''' Each parsed kind is turned back into an UnprocessedFile from its name, modification time and
    ''' raw bytes, with Directory set to the input folder, so every error has the same shape
    ''' whichever stage failed.
    ''' </summary>
    Public Sub New(file As ImportRejectsFile, ex As Exception)
        ' Me.New has to be the first statement of a constructor, which is why the conversion is
        ' written inside the call.
        Me.New(New UnprocessedFile(file.Name, file.LastModified, file.Content) With {.Directory = My.Settings.InputDirectory}, ex)
    End Sub

    Public Sub New(file As MvrReportFile, ex As Exception)
        Me.New(New UnprocessedFile(file.Name, file.LastModified, file.Content) With {.Directory = My.Settings.InputDirectory}, ex)
    End Sub

    Public Sub New(file As PointerFile, ex As Exception)
        Me.New(New UnprocessedFile(file.Name, file.LastModified, file.Content) With {.Directory = My.Settings.InputDirectory}, ex)
    End Sub
End Class
