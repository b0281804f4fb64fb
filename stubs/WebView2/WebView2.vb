'Stand-in for the WebView2 browser control (Edge's renderer, which Mono can't host): a plain panel that keeps the page
'it is given and raises NavigationCompleted as the control does; it renders nothing and runs no script.
Imports System.Drawing
Imports System.Threading.Tasks
Imports System.Windows.Forms

Namespace Microsoft.Web.WebView2.Core

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsSuccess As Boolean = True
    End Class

    Public Class CoreWebView2
        Private ReadOnly _owner As WinForms.WebView2

        Friend Sub New(owner As WinForms.WebView2)
            _owner = owner
        End Sub

        'Nothing renders the page; the navigation completes as the control's does.
        Public Sub NavigateToString(htmlContent As String)
            _owner.RaiseNavigationCompleted()
        End Sub

        'No script runs, so no script calls the object.
        Public Sub AddHostObjectToScript(name As String, rawObject As Object)
        End Sub

        'No script engine: the script is not run and its result is JSON null, as the control answers for no value.
        Public Function ExecuteScriptAsync(javaScript As String) As Task(Of String)
            Return Task.FromResult("null")
        End Function
    End Class

End Namespace

Namespace Microsoft.Web.WebView2.WinForms

    Public Class CoreWebView2CreationProperties
    End Class

    Public Class WebView2
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Property AllowExternalDrop As Boolean
        Public Property CreationProperties As CoreWebView2CreationProperties
        Public Property DefaultBackgroundColor As Color = Color.White
        Public Property Source As Uri
        Public Property ZoomFactor As Double = 1.0
        Public ReadOnly Property CoreWebView2 As Core.CoreWebView2

        Public Event NavigationCompleted As EventHandler(Of Core.CoreWebView2NavigationCompletedEventArgs)

        'Makes the browser core and, as the control does once it is ready, completes the navigation to Source.
        Public Function EnsureCoreWebView2Async(Optional environment As Object = Nothing) As Task
            If _CoreWebView2 Is Nothing Then
                _CoreWebView2 = New Core.CoreWebView2(Me)
                RaiseNavigationCompleted()
            End If
            Return Task.CompletedTask
        End Function

        'Raised later on the window's thread, as the control raises it (never inside the call that navigates).
        Friend Sub RaiseNavigationCompleted()
            Dim context = If(Threading.SynchronizationContext.Current, New Threading.SynchronizationContext())
            context.Post(Sub() RaiseEvent NavigationCompleted(Me, New Core.CoreWebView2NavigationCompletedEventArgs()), Nothing)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
