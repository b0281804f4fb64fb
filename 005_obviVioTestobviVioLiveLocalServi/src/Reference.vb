' Defines a SOAP client for a remote service with two operations, each offered in a blocking form
' and a task-based form. Callers can build a request message and call the interface methods. They
' can also use the string overloads on IobviVio_LiveClient, which pack the arguments into a
' request object, route it through the interface implementation to the channel that ClientBase
' opens, and read one field from the reply. The blocking and async variants of each operation
' carry the same action and reply-action URIs. Endpoint and binding come either from configuration
' or from constructor arguments.
Imports System.ServiceModel


''' <summary>
''' Contract used by both the proxy and its channel; ConfigurationName is the contract name that the
''' parameterless and name-taking client constructors match against endpoint entries in the
''' application configuration.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", ConfigurationName:="obviVioLiveLocalService.IobviVio_Live")>  _
Public Interface IobviVio_Live
    
    ''' <summary>
    ''' The action strings are split over lines with &amp; _ and join into one URI;
    ''' BackgroundReportsAsync below repeats the identical pair, so either method sends the same
    ''' SOAP action.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/Backg"& _ 
        "roundReports", ReplyAction:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/Backg"& _ 
        "roundReportsResponse")>  _
    Function BackgroundReports(ByVal request As BackgroundReportsIn) As BackgroundReportsOut
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/Backg"& _ 
        "roundReports", ReplyAction:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/Backg"& _ 
        "roundReportsResponse")>  _
    Function BackgroundReportsAsync(ByVal request As BackgroundReportsIn) As System.Threading.Tasks.Task(Of BackgroundReportsOut)
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/HelloWo"& _ 
        "rld", ReplyAction:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/HelloWo"& _ 
        "rldResponse")>  _
    Function HelloWorld(ByVal request As HelloWorldIn) As HelloWorldOut
    
    <System.ServiceModel.OperationContractAttribute(Action:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/HelloWo"& _ 
        "rld", ReplyAction:="https://www.portal-host.example/WebServices/obviVio_Live/IobviVio_Live/HelloWo"& _ 
        "rldResponse")>  _
    Function HelloWorldAsync(ByVal request As HelloWorldIn) As System.Threading.Tasks.Task(Of HelloWorldOut)
End Interface

''' <summary>
''' IsWrapped false writes the three members straight into the SOAP body with no wrapper element, in
''' the order set by Order 0, 1 and 2.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class BackgroundReportsIn
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", Order:=0)>  _
    Public userid As String
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", Order:=1)>  _
    Public password As String
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", Order:=2)>  _
    Public data As String
    
    ''' <summary>
    ''' The string overloads of the client use this constructor and fill the fields afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal userid As String, ByVal password As String, ByVal data As String)
        MyBase.New
        Me.userid = userid
        Me.password = password
        Me.data = data
    End Sub
End Class

''' <summary>
''' Wraps ClientBase so that every call reaches the remote service through MyBase.Channel.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class IobviVio_LiveClient
    Inherits System.ServiceModel.ClientBase(Of obviVioTest.obviVioLiveLocalService.IobviVio_Live)
    Implements obviVioTest.obviVioLiveLocalService.IobviVio_Live
    
    ''' <summary>
    ''' Looks up the endpoint for this contract in configuration; ClientBase throws if it finds none
    ''' or more than one.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Needs no configuration entry, since the binding and address are given in code.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BackgroundReports(ByVal request As BackgroundReportsIn) As BackgroundReportsOut Implements IobviVio_Live.BackgroundReports
        ' Errors from the channel, such as faults or failed connections, surface here as
        ' exceptions to the caller.
        Return MyBase.Channel.BackgroundReports(request)
    End Function
    
    ''' <summary>
    ''' Casting Me to the interface sends the call through the Implements method above, so both
    ''' entry points share one path to the channel. Of the reply, only its response member is
    ''' returned.
    ''' </summary>
    Public Function BackgroundReports(ByVal userid As String, ByVal password As String, ByVal data As String) As String
        Dim inValue As BackgroundReportsIn = New BackgroundReportsIn()
        inValue.userid = userid
        inValue.password = password
        inValue.data = data
        Dim retVal As BackgroundReportsOut = CType(Me,IobviVio_Live).BackgroundReports(inValue)
        Return retVal.response
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BackgroundReportsAsync(ByVal request As BackgroundReportsIn) As System.Threading.Tasks.Task(Of BackgroundReportsOut) Implements IobviVio_Live.BackgroundReportsAsync
        Return MyBase.Channel.BackgroundReportsAsync(request)
    End Function
    
    ''' <summary>
    ''' Returns the task without awaiting it. Unlike the blocking overload, it yields the whole
    ''' reply message rather than just its response string.
    ''' </summary>
    Public Function BackgroundReportsAsync(ByVal userid As String, ByVal password As String, ByVal data As String) As System.Threading.Tasks.Task(Of BackgroundReportsOut)
        Dim inValue As BackgroundReportsIn = New BackgroundReportsIn()
        inValue.userid = userid
        inValue.password = password
        inValue.data = data
        Return CType(Me,IobviVio_Live).BackgroundReportsAsync(inValue)
    End Function
    
    ''' <summary>
    ''' The interface's HelloWorld is implemented by the private method below, which forwards here.
    ''' Code outside the class reaches the channel through this prefixed public name or through the
    ''' interface.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function obviVioLiveLocalService_IobviVio_Live_HelloWorld(ByVal request As HelloWorldIn) As HelloWorldOut
        Return MyBase.Channel.HelloWorld(request)
    End Function
    
    ''' <summary>
    ''' Private, so HelloWorld on the class itself resolves only to the string overload.
    ''' </summary>
    Private Function IobviVio_Live_HelloWorld(ByVal request As HelloWorldIn) As HelloWorldOut Implements IobviVio_Live.HelloWorld
        Return Me.obviVioLiveLocalService_IobviVio_Live_HelloWorld(request)
    End Function
    
    ''' <summary>
    ''' The name is copied into the request unchanged, including Nothing. Brackets around return are
    ''' needed because Return is a Visual Basic keyword.
    ''' </summary>
    Public Function HelloWorld(ByVal name As String) As String
        Dim inValue As HelloWorldIn = New HelloWorldIn()
        inValue.name = name
        Dim retVal As HelloWorldOut = CType(Me,IobviVio_Live).HelloWorld(inValue)
        Return retVal.[return]
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function obviVioLiveLocalService_IobviVio_Live_HelloWorldAsync(ByVal request As HelloWorldIn) As System.Threading.Tasks.Task(Of HelloWorldOut)
        Return MyBase.Channel.HelloWorldAsync(request)
    End Function
    
    Private Function IobviVio_Live_HelloWorldAsync(ByVal request As HelloWorldIn) As System.Threading.Tasks.Task(Of HelloWorldOut) Implements IobviVio_Live.HelloWorldAsync
        Return Me.obviVioLiveLocalService_IobviVio_Live_HelloWorldAsync(request)
    End Function
    
    ''' <summary>
    ''' As with BackgroundReportsAsync, the task is returned unawaited, and it carries the full
    ''' reply message rather than its return string.
    ''' </summary>
    Public Function HelloWorldAsync(ByVal name As String) As System.Threading.Tasks.Task(Of HelloWorldOut)
        Dim inValue As HelloWorldIn = New HelloWorldIn()
        inValue.name = name
        Return CType(Me,IobviVio_Live).HelloWorldAsync(inValue)
    End Function
End Class
