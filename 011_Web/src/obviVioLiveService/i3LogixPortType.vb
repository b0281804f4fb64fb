' Describes a remote SOAP service as a WCF client contract with three operations. They are a
' greeting, a background-check submission carrying user id, password and an XML string, and an
' eligibility lookup by participant and code. Each operation has a synchronous and a
' Task-returning member that share one Action, so both send the same request. ConfigurationName
' links the contract to its client endpoint entry in configuration.
Option Strict On
Option Explicit On


Namespace obviVioLiveService
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute([Namespace]:="https://www.obvivio.net/", ConfigurationName:="obviVioLiveService.i3LogixPortType")>  _
Public Interface i3LogixPortType
    
    ''' <summary>
    ''' The synchronous members use the XmlSerializer with RPC style and encoded use. The Action
    ''' string, not the member name, identifies the operation to the server, and ReplyAction *
    ''' accepts a reply carrying any action.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.obvivio.net/#HelloWorld", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Function HelloWorld(ByVal Name As String) As <System.ServiceModel.MessageParameterAttribute(Name:="HelloWorld")> String
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.obvivio.net/#HelloWorld", ReplyAction:="*")>  _
    Function HelloWorldAsync(ByVal Name As String) As <System.ServiceModel.MessageParameterAttribute(Name:="HelloWorld")> System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' The wire action ends in BackgroundCheckMethod while the member is named BackgroundCheck, so
    ''' renaming the member does not change what is sent.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.obvivio.net/#BackgroundCheckMethod", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Function BackgroundCheck(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As <System.ServiceModel.MessageParameterAttribute(Name:="BackgroundCheck")> String
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.obvivio.net/#BackgroundCheckMethod", ReplyAction:="*")>  _
    Function BackgroundCheckAsync(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As <System.ServiceModel.MessageParameterAttribute(Name:="BackgroundCheck")> System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' MessageParameter names the reply's return element status, and that name must match what the
    ''' service sends.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.obvivio.net/#getEligibilityMethod", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Function getEligibility(ByVal userId As String, ByVal password As String, ByVal participantId As String, ByVal code As String) As <System.ServiceModel.MessageParameterAttribute(Name:="status")> String
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.obvivio.net/#getEligibilityMethod", ReplyAction:="*")>  _
    Function getEligibilityAsync(ByVal userId As String, ByVal password As String, ByVal participantId As String, ByVal code As String) As <System.ServiceModel.MessageParameterAttribute(Name:="status")> System.Threading.Tasks.Task(Of String)
End Interface
End Namespace
