' Declares two WCF service contracts whose operations are identical and which differ only in XML
' namespace. A background-report request arrives as three unwrapped body parts: userid, password
' and data. The reply is a single string built as a small XML document. HelloWorld passes a
' supplied value back through the return member. The nested classes are the message contracts for
' these operations.
Option Strict On
Option Explicit On


''' <summary>
''' The namespace is part of every message's XML element names, so changing it breaks clients
''' generated against it.
''' </summary>
<System.ServiceModel.ServiceContractAttribute([Namespace]:="https://www.portal-host.example/WebServices/obviVio/")>  _
Public Interface IobviVio
    
    <System.ServiceModel.OperationContractAttribute()>  _
    Function BackgroundReports(ByVal params As IobviVio.BackgroundReportsIn) As IobviVio.BackgroundReportsOut
    
    <System.ServiceModel.OperationContractAttribute()>  _
    Function HelloWorld(ByVal params As IobviVio.HelloWorldIn) As IobviVio.HelloWorldOut
    
    ''' <summary>
    ''' IsWrapped False puts the members straight into the SOAP body with no wrapper element. Order
    ''' fixes their sequence as userid, password, data.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class BackgroundReportsIn
        
        <System.ServiceModel.MessageBodyMemberAttribute(Order:=1)>  _
        Public Property userid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Order:=2)>  _
        Public Property password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Order:=3)>  _
        Public Property data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class BackgroundReportsOut
        
        ''' <summary>
        ''' With no error message the reply holds only the status; for example, status OK gives
        ''' &lt;response&gt;&lt;Status&gt;OK&lt;/Status&gt;&lt;/response&gt;.
        ''' </summary>
        Public Sub New(ByVal status As String, Optional ByVal errorMessage As String = Nothing)
            MyBase.New
            ' Encoding keeps markup characters from breaking the reply. For example, a status of
            ' "A&B" becomes "<Status>A&amp;B</Status>".
            Me.response = "<response><Status>" + System.Web.HttpUtility.HtmlEncode(status) + "</Status>"
            ' Only Nothing leaves out the Error element; an empty string still produces an empty
            ' <Error></Error>.
            If (Not (errorMessage) Is Nothing) Then
                Me.response = (Me.response + ("<Error>" + (System.Web.HttpUtility.HtmlEncode(errorMessage) + "</Error>")))
            End If
            Me.response = (Me.response + "</response>")
        End Sub
        
        <System.ServiceModel.MessageBodyMemberAttribute()>  _
        Public Property response As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class HelloWorldIn
        
        <System.ServiceModel.MessageBodyMemberAttribute()>  _
        Public Property name As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class HelloWorldOut
        
        Public Sub New(ByVal val As String)
            MyBase.New
            ' The value is stored unchanged, with none of the encoding that BackgroundReportsOut
            ' applies.
            Me.[return] = val
        End Sub
        
        ''' <summary>
        ''' Brackets are needed because return is a Visual Basic keyword; the body element is still
        ''' named return.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute()>  _
        Public Property [return] As String
    End Class
End Interface

''' <summary>
''' Same shape as IobviVio under a separate namespace, so the two can be hosted side by side.
''' </summary>
<System.ServiceModel.ServiceContractAttribute([Namespace]:="https://www.portal-host.example/WebServices/obviVio_Live/")>  _
Public Interface IobviVio_Live
    
    <System.ServiceModel.OperationContractAttribute()>  _
    Function BackgroundReports(ByVal params As IobviVio_Live.BackgroundReportsIn) As IobviVio_Live.BackgroundReportsOut
    
    <System.ServiceModel.OperationContractAttribute()>  _
    Function HelloWorld(ByVal params As IobviVio_Live.HelloWorldIn) As IobviVio_Live.HelloWorldOut
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class BackgroundReportsIn
        
        ''' <summary>
        ''' These Order values match IobviVio's, so both contracts expect the same body sequence.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Order:=1)>  _
        Public Property userid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Order:=2)>  _
        Public Property password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Order:=3)>  _
        Public Property data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class BackgroundReportsOut
        
        ''' <summary>
        ''' Builds the same reply as the IobviVio version, so both namespaces answer with identical
        ''' XML text.
        ''' </summary>
        Public Sub New(ByVal status As String, Optional ByVal errorMessage As String = Nothing)
            MyBase.New
            Me.response = "<response><Status>" + System.Web.HttpUtility.HtmlEncode(status) + "</Status>"
            If (Not (errorMessage) Is Nothing) Then
                Me.response = (Me.response + ("<Error>" + (System.Web.HttpUtility.HtmlEncode(errorMessage) + "</Error>")))
            End If
            Me.response = (Me.response + "</response>")
        End Sub
        
        <System.ServiceModel.MessageBodyMemberAttribute()>  _
        Public Property response As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class HelloWorldIn
        
        <System.ServiceModel.MessageBodyMemberAttribute()>  _
        Public Property name As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Class HelloWorldOut
        
        Public Sub New(ByVal val As String)
            MyBase.New
            Me.[return] = val
        End Sub
        
        <System.ServiceModel.MessageBodyMemberAttribute()>  _
        Public Property [return] As String
    End Class
End Interface
