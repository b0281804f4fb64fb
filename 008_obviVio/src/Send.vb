''' <summary>
''' Routes BackgroundCheck calls to either the test or the live SOAP client, choosing by the shared
''' IsTestMode flag on every call. Each client is created on the first read of its property and kept
''' in a private field, so later calls reuse the same proxy instance. If the flag changes at run
''' time, both proxies can end up alive side by side. BackgroundCheck passes userId, password and
''' xmlstring through unchanged and returns the reply string from whichever service answered.
''' </summary>
Public Module Send

    Public Property IsTestMode As Boolean = False

    Private _TestServiceNew As obviVioServiceTest.Service_Soap_I3Server_CreateorderPortClient = Nothing
    Private _LiveServiceNew As obviVioService.Service_Soap_I3Server_CreateorderPortClient = Nothing

    Public ReadOnly Property TestServiceNew As obviVioServiceTest.Service_Soap_I3Server_CreateorderPortClient
        Get
            If _TestServiceNew Is Nothing Then
                _TestServiceNew = New obviVioServiceTest.Service_Soap_I3Server_CreateorderPortClient
            End If

            Return _TestServiceNew
        End Get
    End Property

    Public ReadOnly Property LiveServiceNew As obviVioService.Service_Soap_I3Server_CreateorderPortClient
        Get
            If _LiveServiceNew Is Nothing Then
                _LiveServiceNew = New obviVioService.Service_Soap_I3Server_CreateorderPortClient
            End If

            Return _LiveServiceNew
        End Get
    End Property

    Public Function BackgroundCheck(userId As String, password As String, xmlstring As String) As String
        If IsTestMode Then
            Return TestServiceNew.BackgroundCheck(userId, password, xmlstring)
        Else
            Return LiveServiceNew.BackgroundCheck(userId, password, xmlstring)
        End If
    End Function

    Public Function BackgroundCheckAsync(userId As String, password As String, xmlstring As String) As Task(Of String)
    End Function

    Public Function getEligibility(userId As String, password As String, participantId As String, code As String) As String
    End Function

    Public Function getEligibilityAsync(userId As String, password As String, participantId As String, code As String) As Task(Of String)
    End Function

    Public Function HelloWorld(name As String) As String
    End Function

    Public Function HelloWorldAsync(name As String) As Task(Of String)
    End Function

End Module
