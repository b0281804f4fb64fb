' Declares a WCF SOAP client for the BackgroundCheck operation. It is made of a service contract
' interface, request and response message contracts, and a ClientBase proxy that implements the
' interface. Callers normally use the string overloads: these pack userId, password and xmlstring
' into a BackgroundCheckRequest, send it through the contract interface to the channel, and unwrap
' the single return string from BackgroundCheckResponse. Send.LiveServiceNew builds this proxy
' with its parameterless constructor, so the endpoint comes from application configuration under
' the contract's ConfigurationName.
Option Strict On
Option Explicit On


Namespace obviVioService
    
    ''' <summary>
    ''' ConfigurationName is the key the endpoint section in configuration must use for the
    ''' name-based and parameterless constructors to find this contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="https://ws.obvivio.net/web_services/createorder", ConfigurationName:="obviVioService.Service_Soap_I3Server_CreateorderPort")>  _
    Public Interface Service_Soap_I3Server_CreateorderPort
        
        ''' <summary>
        ''' The SOAPAction header sent with each call; ReplyAction "*" makes the client accept a
        ''' reply whatever action it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://ws.obvivio.net/web_services/createorder#BackgroundCheck", ReplyAction:="*")>  _
        Function BackgroundCheck(ByVal request As obviVio.obviVioService.BackgroundCheckRequest) As obviVio.obviVioService.BackgroundCheckResponse
        
        ''' <summary>
        ''' Shares the synchronous Action, so WCF treats this Task-returning method as the
        ''' asynchronous form of the same operation rather than a second one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://ws.obvivio.net/web_services/createorder#BackgroundCheck", ReplyAction:="*")>  _
        Function BackgroundCheckAsync(ByVal request As obviVio.obviVioService.BackgroundCheckRequest) As System.Threading.Tasks.Task(Of obviVio.obviVioService.BackgroundCheckResponse)
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="BackgroundCheck", WrapperNamespace:="http://i3logix.com", IsWrapped:=true)>  _
    Partial Public Class BackgroundCheckRequest
        
        ''' <summary>
        ''' An empty Namespace leaves the body elements unqualified, and Order fixes their sequence
        ''' inside the wrapper: userId, then password, then xmlstring.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public userId As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public xmlstring As String
        
        ''' <summary>
        ''' Leaves all three fields Nothing; the string overloads below use this constructor and
        ''' then assign each field.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor that sets all three message parts in one step.
        ''' </summary>
        Public Sub New(ByVal userId As String, ByVal password As String, ByVal xmlstring As String)
            MyBase.New
            Me.userId = userId
            Me.password = password
            Me.xmlstring = xmlstring
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="BackgroundCheckResponse", WrapperNamespace:="https://ws.obvivio.net/web_services/createorder?wsdl", IsWrapped:=true)>  _
    Partial Public Class BackgroundCheckResponse
        
        ''' <summary>
        ''' The keyword is bracketed so it can be a field name; the reply's element must be named
        ''' "return" and be unqualified to bind here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a response be built with its single value already set.
        ''' </summary>
        Public Sub New(ByVal [return] As String)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Service_Soap_I3Server_CreateorderPortClient
        Inherits System.ServiceModel.ClientBase(Of obviVio.obviVioService.Service_Soap_I3Server_CreateorderPort)
        Implements obviVio.obviVioService.Service_Soap_I3Server_CreateorderPort
        
        ''' <summary>
        ''' Reads the endpoint for this contract from configuration; this is the constructor Send
        ''' uses.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the configured binding but replaces its address with remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all: binding and address are supplied entirely by the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BackgroundCheck(ByVal request As obviVio.obviVioService.BackgroundCheckRequest) As obviVio.obviVioService.BackgroundCheckResponse Implements obviVio.obviVioService.Service_Soap_I3Server_CreateorderPort.BackgroundCheck
            ' ClientBase creates the channel on first use; a communication or SOAP fault from the
            ' service surfaces here as an exception.
            Return MyBase.Channel.BackgroundCheck(request)
        End Function
        
        ''' <summary>
        ''' String overload used by Send: it builds the message contract, makes the call and hands
        ''' back just the return text.
        ''' </summary>
        Public Function BackgroundCheck(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As String
            Dim inValue As obviVio.obviVioService.BackgroundCheckRequest = New obviVio.obviVioService.BackgroundCheckRequest()
            inValue.userId = userId
            inValue.password = password
            inValue.xmlstring = xmlstring
            ' The cast makes the call go through the interface member that takes the request
            ' object, which forwards it to the channel.
            Dim retVal As obviVio.obviVioService.BackgroundCheckResponse = CType(Me,obviVio.obviVioService.Service_Soap_I3Server_CreateorderPort).BackgroundCheck(inValue)
            ' If the reply has no return element, this is Nothing and callers receive Nothing.
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BackgroundCheckAsync(ByVal request As obviVio.obviVioService.BackgroundCheckRequest) As System.Threading.Tasks.Task(Of obviVio.obviVioService.BackgroundCheckResponse) Implements obviVio.obviVioService.Service_Soap_I3Server_CreateorderPort.BackgroundCheckAsync
            Return MyBase.Channel.BackgroundCheckAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous string overload, this returns the whole response task, so the
        ''' caller must read [return] after awaiting it.
        ''' </summary>
        Public Function BackgroundCheckAsync(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As System.Threading.Tasks.Task(Of obviVio.obviVioService.BackgroundCheckResponse)
            Dim inValue As obviVio.obviVioService.BackgroundCheckRequest = New obviVio.obviVioService.BackgroundCheckRequest()
            inValue.userId = userId
            inValue.password = password
            inValue.xmlstring = xmlstring
            ' Goes through the interface member, so the task comes straight from the channel and
            ' is not awaited here.
            Return CType(Me,obviVio.obviVioService.Service_Soap_I3Server_CreateorderPort).BackgroundCheckAsync(inValue)
        End Function
    End Class
End Namespace
