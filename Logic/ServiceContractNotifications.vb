' Holds a contract's e-mail notification switches and its per-tab note texts and writes them to
' ServiceContract columns through Record.UpdateColumns. The two save methods write separate column
' sets, each stamping editedBy and editedDate, and both run in the caller's connection and
' transaction.
Imports System.Data.SqlClient

''' <summary>The contract's e-mail notification switches and the notes shown on each of its tabs (ServiceContract columns).</summary>
Public Class ServiceContractNotifications
    Public Property disableEmailNotifications As Boolean
    Public Property disableEmailNotifications24Hour As Boolean
    ''' <summary>
    ''' Defaults to DateExtensions.NullDate and is written unchanged by _SaveEmailNotificationsNew.
    ''' </summary>
    Public Property disableEmailNotifications24HourTimeStamp As Date = DateExtensions.NullDate
    Public Property enableDirectDriverNotificationEmails As Boolean
    ''' <summary>
    ''' _SaveTabNotifications writes every property whose name starts with TabNotification_ under
    ''' that exact name, so renaming or adding such a property changes which column is written.
    ''' </summary>
    Public Property TabNotification_Accidents As String = ""
    Public Property TabNotification_Billing As String = ""
    Public Property TabNotification_ClientContacts As String = ""
    Public Property TabNotification_ClientInfo As String = ""
    Public Property TabNotification_Drivers As String = ""
    Public Property TabNotification_DrugAlcohol As String = ""
    Public Property TabNotification_Issues As String = ""
    Public Property TabNotification_Notes As String = ""
    Public Property TabNotification_Notifications As String = ""
    Public Property TabNotification_RegistrationDocs As String = ""
    Public Property TabNotification_Reports As String = ""
    Public Property TabNotification_RoadsideInspections As String = ""
    Public Property TabNotification_SafetyScores As String = ""
    Public Property TabNotification_ServiceItems As String = ""
    Public Property TabNotification_Training As String = ""
    Public Property TabNotification_Vehicles As String = ""

    ''' <summary>
    ''' Writes only the four switch columns and leaves the tab notes untouched.
    ''' </summary>
    Public Sub _SaveEmailNotificationsNew(contractId As Long, by As String, connection As SqlConnection, transaction As SqlTransaction)
        Record.UpdateColumns("ServiceContract", contractId, New Dictionary(Of String, Object) From {
            {"DisableEmailNotifications", disableEmailNotifications},
            {"DisableEmailNotifications24Hour", disableEmailNotifications24Hour},
            {"DisableEmailNotifications24HourTimeStamp", disableEmailNotifications24HourTimeStamp},
            {"EnableDirectDriverNotificationEmails", enableDirectDriverNotificationEmails},
            {"editedBy", by}, {"editedDate", Date.Now}}, connection, transaction)
    End Sub

    Public Sub _SaveTabNotifications(contractId As Long, by As String, connection As SqlConnection, transaction As SqlTransaction)
        ' Reflection picks up the sixteen TabNotification_ properties, keyed by property name, and
        ' those names must equal the ServiceContract column names.
        Dim values = GetType(ServiceContractNotifications).GetProperties().
            Where(Function(p) p.Name.StartsWith("TabNotification_")).
            ToDictionary(Function(p) p.Name, Function(p) p.GetValue(Me))
        ' These keys are added after the reflection pass and cannot clash with a TabNotification_
        ' name; the indexer overwrites an entry instead of throwing.
        values("editedBy") = by
        values("editedDate") = Date.Now
        Record.UpdateColumns("ServiceContract", contractId, values, connection, transaction)
    End Sub
End Class
