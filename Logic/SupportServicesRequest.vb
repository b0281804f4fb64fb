' Maps one row of web_SupportServicesRequest through the Record base and inserts it with Submit,
' which writes in a connection and transaction the caller owns.
Imports System.Data.SqlClient

''' <summary>A client's order of support services for a driver application (table web_SupportServicesRequest).</summary>
Public Class SupportServicesRequest
    Inherits Record

    ''' <summary>
    ''' The Record base reads this name to target web_SupportServicesRequest.
    ''' </summary>
    Protected Overrides ReadOnly Property TableName As String = "web_SupportServicesRequest"

    Public Property clientAccountId As Integer
    Public Property applicationId As Integer
    Public Property requestorName As String = ""
    Public Property requestorTitle As String = ""
    Public Property requestorSignatureId As Integer
    Public Property optionBundle1 As Boolean
    Public Property optionBundle2 As Boolean
    Public Property optionBundle3 As Boolean
    Public Property optionBundle4 As Boolean
    Public Property optionBundle5 As Boolean
    Public Property optionBundle6 As Boolean
    Public Property optionAppReview As Boolean
    Public Property optionSPH As Boolean
    Public Property optionMVR As Boolean
    Public Property optionSubstanceTest As Boolean
    Public Property optionPSP As Boolean
    Public Property optionCriminalBackgroundDatabase As Boolean
    Public Property optionDACH As Boolean
    Public Property optionNoServices As Boolean
    Public Property PreEmploymentMVR As Boolean
    Public Property ApplicantCDL As Boolean
    Public Property ApplicantNote As String = ""
    ''' <summary>
    ''' Stays DateExtensions.NullDate unless a hire date is set.
    ''' </summary>
    Public Property ApplicantHireDate As Date = DateExtensions.NullDate

    ''' <summary>Inserts the request in the caller's transaction; id is then the new request's.</summary>
    Public Sub Submit(connection As SqlConnection, transaction As SqlTransaction)
        ' The requestor's name doubles as the editor name that SaveRecord receives. Nothing is
        ' committed here, so the caller must commit the transaction.
        SaveRecord(requestorName, connection, transaction)
    End Sub
End Class
