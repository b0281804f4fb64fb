' The message classes of the obviVio_Live service (011_Web Reference.vb, IobviVio_Live) on the client side,
' the ones the generated proxy in Reference.vb uses but lacks.

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class BackgroundReportsOut

    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", Order:=0)>  _
    Public response As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class HelloWorldIn

    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", Order:=0)>  _
    Public name As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class HelloWorldOut

    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www.portal-host.example/WebServices/obviVio_Live/", Order:=0)>  _
    Public [return] As String
End Class
