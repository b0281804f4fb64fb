' Carries a contract's driver-application settings and writes them, with the editor and the
' current time, as ServiceContract columns through Record.UpdateColumns in the caller's connection
' and transaction.
Imports System.Data.SqlClient

''' <summary>The contract's driver-application settings from the web-application tab (ServiceContract columns).</summary>
Public Class ServiceContractDriverApplication
    Public Property AppIncludePSP As Boolean
    Public Property ApplicationSubmissionEmail As String = ""
    Public Property UsesDPQ As Boolean
    Public Property UsesCBC As Boolean
    Public Property OnboardingLinkEnabled As Boolean
    Public Property OnboardingLink As String = ""

    ''' <summary>
    ''' Neither commits nor rolls back, because the caller owns the transaction; the dictionary keys
    ''' must match ServiceContract column names.
    ''' </summary>
    Public Sub _Save(contractId As Long, by As String, connection As SqlConnection, transaction As SqlTransaction)
        Record.UpdateColumns("ServiceContract", contractId, New Dictionary(Of String, Object) From {
            {"AppIncludePSP", AppIncludePSP}, {"ApplicationSubmissionEmail", ApplicationSubmissionEmail},
            {"UsesDPQ", UsesDPQ}, {"UsesCBC", UsesCBC},
            {"OnboardingLinkEnabled", OnboardingLinkEnabled}, {"OnboardingLink", OnboardingLink},
            {"editedBy", by}, {"editedDate", Date.Now}}, connection, transaction)
    End Sub
End Class
