Imports System.Data.SqlClient

''' <summary>
''' An automation server alert setting (AutomationServer_Alert2): for a category/item, when to e-mail whom and
''' whether to open and close issues. ContractID 0 holds the defaults; a contract's own row overrides them.
''' </summary>
Public Class AutomationServer_Alert
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "AutomationServer_Alert2"
        End Get
    End Property

    Public Property ContractID As Integer
    Public Property category As String = ""
    Public Property item As String = ""
    Public Property daysInAdvance As Integer
    Public Property emailContractSpecialist As Boolean
    Public Property emailClient As Boolean
    Public Property emailDriver As Boolean
    Public Property createIssue As Boolean
    Public Property createIssueDaysInAdvance As Integer
    Public Property autoCloseIssue As Boolean
    Public Property notes As String = ""
    Public Property EmailSubject As String = ""
    Public Property EmailBody As String = ""
    Public Property issuePriority As String = ""
    Private _loadedContractId As Integer

    Public Sub New(id As Integer)
        Load(id)
        _loadedContractId = ContractID
    End Sub

    ''' <summary>
    ''' Writes the setting. A setting loaded from another contract's row (e.g. the defaults) is written to this
    ''' contract's own row for the category/item, which is added when missing.
    ''' </summary>
    Public Sub Update()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            If id = 0 OrElse _loadedContractId <> ContractID Then
                Using command As New SqlCommand("SELECT ID FROM AutomationServer_Alert2 WHERE ContractID=@contractId AND Category=@category AND Item=@item", connection)
                    command.Parameters.AddWithValue("contractId", ContractID)
                    command.Parameters.AddWithValue("category", category)
                    command.Parameters.AddWithValue("item", item)
                    id = Conversion.ToInteger(command.ExecuteScalar())
                End Using
            End If
            SaveRecord(If(User.current?.username, ""), connection)
            UpdateColumns(TableName, id, New Dictionary(Of String, Object) From {
                {"LastEditedBy", If(User.current?.username, "")}, {"LastEditedDate", Date.Now}}, connection, Nothing)
        End Using
        _loadedContractId = ContractID
    End Sub
End Class
