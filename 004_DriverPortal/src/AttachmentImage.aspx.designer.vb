Option Strict On
Option Explicit On


Partial Public Class AttachmentImage
End Class
