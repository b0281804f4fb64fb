' Declares the same single-operation BackgroundCheck client contract as obviVioServiceNewLive.
' Here it is bound to the wsdemo createorder namespace under its own ConfigurationName, so both
' contracts can coexist in one project.
Option Strict On
Option Explicit On


Namespace obviVioServiceNewTest
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute([Namespace]:="https://wsdemo.obvivio.net/web_services/createorder", ConfigurationName:="obviVioServiceNewTest.Service_Soap_I3Server_CreateorderPort")>  _
Public Interface Service_Soap_I3Server_CreateorderPort
    
    ''' <summary>
    ''' The synchronous and Task-returning forms share this Action, so they produce the same
    ''' request, which the server matches exactly.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://wsdemo.obvivio.net/web_services/createorder#BackgroundCheck", ReplyAction:="*")>  _
    Function BackgroundCheck(ByVal request As BackgroundCheckRequest) As BackgroundCheckResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://wsdemo.obvivio.net/web_services/createorder#BackgroundCheck", ReplyAction:="*")>  _
    Function BackgroundCheckAsync(ByVal request As BackgroundCheckRequest) As System.Threading.Tasks.Task(Of BackgroundCheckResponse)
End Interface
End Namespace
