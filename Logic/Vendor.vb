''' <summary>A vendor (Vendor): collection sites, labs and other service providers.</summary>
Public Class Vendor
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "Vendor"
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub
End Class
