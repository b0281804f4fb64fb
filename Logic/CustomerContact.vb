''' <summary>A contact with a client: a visit, call or e-mail by an employee (CustomerContact).</summary>
Public Class CustomerContact
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "CustomerContact"
        End Get
    End Property

    Public Property contractID As Integer
    Public Property employeeID As Integer
    Public Property contactTypeID As Integer
    Public Property startTime As Date = Date.Now
    Public Property endTime As Date = Date.Now
    Public Property travelTime As Double
    Public Property shortDescription As String = ""
    Public Property description As String = ""
    Public Property location As String = ""
    Public Property status As String = ""

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>Saves as the signed-in user.</summary>
    Public Sub Save()
        SaveRecord(If(User.current?.username, ""))
    End Sub
End Class
