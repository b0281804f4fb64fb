' Declares a WCF client contract for a SOAP service with three RPC/encoded operations, each paired
' with a Task-returning variant that sends the same Action. Every operation passes its string
' arguments straight through and returns one string read from the named reply element. ReplyAction
' "*" on each operation accepts a reply whatever its Action header. Nothing here holds state, so
' calls can happen in any order.
Option Strict On
Option Explicit On


Namespace obviVioService
''' <summary>
''' Same operations as the live port under a different namespace and Action URIs; the
''' ConfigurationName selects its own endpoint.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute([Namespace]:="https://demo.obvivio.net/", ConfigurationName:="obviVioService.i3LogixPortType")>  _
Public Interface i3LogixPortType
    
    ''' <summary>
    ''' RPC/encoded SOAP with the reply element named HelloWorld.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://demo.obvivio.net/#HelloWorld", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Function HelloWorld(ByVal Name As String) As <System.ServiceModel.MessageParameterAttribute(Name:="HelloWorld")> String
    
    ''' <summary>
    ''' Task form of HelloWorld. It shares the Action and the reply element name so that both
    ''' methods describe one wire message, and awaiting it yields the same string the synchronous
    ''' call returns.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://demo.obvivio.net/#HelloWorld", ReplyAction:="*")>  _
    Function HelloWorldAsync(ByVal Name As String) As <System.ServiceModel.MessageParameterAttribute(Name:="HelloWorld")> System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' The Action suffix BackgroundCheckMethod differs from the method name and must stay as
    ''' written.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://demo.obvivio.net/#BackgroundCheckMethod", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Function BackgroundCheck(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As <System.ServiceModel.MessageParameterAttribute(Name:="BackgroundCheck")> String
    
    ''' <summary>
    ''' Task form of BackgroundCheck. It must keep the same Action suffix, BackgroundCheckMethod,
    ''' and the reply name BackgroundCheck, or it would no longer describe the same operation as the
    ''' synchronous method.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://demo.obvivio.net/#BackgroundCheckMethod", ReplyAction:="*")>  _
    Function BackgroundCheckAsync(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As <System.ServiceModel.MessageParameterAttribute(Name:="BackgroundCheck")> System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' The reply is read from an element named status.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://demo.obvivio.net/#getEligibilityMethod", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Function getEligibility(ByVal userId As String, ByVal password As String, ByVal participantId As String, ByVal code As String) As <System.ServiceModel.MessageParameterAttribute(Name:="status")> String
    
    ''' <summary>
    ''' Task form of getEligibility. It sends the same four strings under the getEligibilityMethod
    ''' Action, and the result is still read from the element named status.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://demo.obvivio.net/#getEligibilityMethod", ReplyAction:="*")>  _
    Function getEligibilityAsync(ByVal userId As String, ByVal password As String, ByVal participantId As String, ByVal code As String) As <System.ServiceModel.MessageParameterAttribute(Name:="status")> System.Threading.Tasks.Task(Of String)
End Interface
End Namespace
