' Declares the WCF client contract for a single BackgroundCheck operation on the createorder
' service, taking and returning message objects. The synchronous and Task-returning members share
' one Action, so both send the same SOAP request.
Option Strict On
Option Explicit On


Namespace obviVioServiceNewLive
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute([Namespace]:="https://ws.obvivio.net/web_services/createorder", ConfigurationName:="obviVioServiceNewLive.Service_Soap_I3Server_CreateorderPort")>  _
Public Interface Service_Soap_I3Server_CreateorderPort
    
    ''' <summary>
    ''' The Action and namespace must match the service's description exactly.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://ws.obvivio.net/web_services/createorder#BackgroundCheck", ReplyAction:="*")>  _
    Function BackgroundCheck(ByVal request As BackgroundCheckRequest) As BackgroundCheckResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://ws.obvivio.net/web_services/createorder#BackgroundCheck", ReplyAction:="*")>  _
    Function BackgroundCheckAsync(ByVal request As BackgroundCheckRequest) As System.Threading.Tasks.Task(Of BackgroundCheckResponse)
End Interface
End Namespace
