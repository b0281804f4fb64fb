' Gives the GUI a typed client for the remote i3LogixPortType service contract in the
' obviVioLiveService namespace. Each method passes its arguments unchanged to the WCF channel that
' ClientBase builds, and returns the service's string reply. The constructor chosen decides where
' the binding and address come from: either the application configuration, looked up by name, or a
' Binding and EndpointAddress supplied by the caller. No state is kept here beyond what ClientBase
' holds, so the caller opens and uses the client, then closes or aborts it.
Option Strict On
Option Explicit On


Namespace obviVioLiveService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class i3LogixPortTypeClient 
        Inherits System.ServiceModel.ClientBase(Of GUI.obviVioLiveService.i3LogixPortType)
        Implements GUI.obviVioLiveService.i3LogixPortType
        
        ''' <summary>
        ''' Reads the endpoint for this contract from the application configuration; ClientBase
        ''' throws if the configuration has no endpoint for the contract, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string replaces the address in the named endpoint element, while that
        ''' element's binding is kept.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the binding and address come entirely from the
        ''' caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function HelloWorld(ByVal Name As String) As String Implements GUI.obviVioLiveService.i3LogixPortType.HelloWorld
            ' ClientBase opens the channel on first use, so the first call through Channel also
            ' opens the connection.
            Return MyBase.Channel.HelloWorld(Name)
        End Function
        
        Public Function HelloWorldAsync(ByVal Name As String) As System.Threading.Tasks.Task(Of String) Implements GUI.obviVioLiveService.i3LogixPortType.HelloWorldAsync
            Return MyBase.Channel.HelloWorldAsync(Name)
        End Function
        
        ''' <summary>
        ''' The credentials and the XML text travel as plain string parameters; a fault or
        ''' communication error from the channel reaches the caller as an exception.
        ''' </summary>
        Public Function BackgroundCheck(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As String Implements GUI.obviVioLiveService.i3LogixPortType.BackgroundCheck
            Return MyBase.Channel.BackgroundCheck(userId, password, xmlstring)
        End Function
        
        Public Function BackgroundCheckAsync(ByVal userId As String, ByVal password As String, ByVal xmlstring As String) As System.Threading.Tasks.Task(Of String) Implements GUI.obviVioLiveService.i3LogixPortType.BackgroundCheckAsync
            Return MyBase.Channel.BackgroundCheckAsync(userId, password, xmlstring)
        End Function
        
        Public Function getEligibility(ByVal userId As String, ByVal password As String, ByVal participantId As String, ByVal code As String) As String Implements GUI.obviVioLiveService.i3LogixPortType.getEligibility
            Return MyBase.Channel.getEligibility(userId, password, participantId, code)
        End Function
        
        Public Function getEligibilityAsync(ByVal userId As String, ByVal password As String, ByVal participantId As String, ByVal code As String) As System.Threading.Tasks.Task(Of String) Implements GUI.obviVioLiveService.i3LogixPortType.getEligibilityAsync
            Return MyBase.Channel.getEligibilityAsync(userId, password, participantId, code)
        End Function
    End Class
End Namespace
