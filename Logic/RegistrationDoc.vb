''' <summary>A carrier registration or permit document of a contract (RegistrationDoc).</summary>
Public Class RegistrationDoc
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "RegistrationDoc"
        End Get
    End Property

    Public Property contractID As Integer
    Public Property typeId As Integer
    ''' <summary>
    ''' Left at NullDate, the expiry is stored as NULL.
    ''' </summary>
    Public Property expDate As Date = DateExtensions.NullDate
    Public Property notes As String = ""
    ''' <summary>
    ''' Maps the Archvie property to the Archive column for Load and Save.
    ''' </summary>
    <Column("Archive")>
    Public Property Archvie As Boolean

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        ' A missing row leaves id 0.
        Load(id)
    End Sub

    Public Sub Save(by As String)
        SaveRecord(by)
    End Sub
End Class
