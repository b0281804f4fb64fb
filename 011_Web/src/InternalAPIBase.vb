' Base page for small internal endpoints. It loads the signed-in client account from the session
' on demand, checks contract access against it, and ends every request through Respond with a
' status code and plain text.
Imports System.Data.SqlClient
Imports Logic.Error
Imports Logic.SessionVars

Public Class InternalAPIBase
    Inherits System.Web.UI.Page


    Private _CurrentClient As Logic.ClientAccount

    Public ReadOnly Property CurrentClient As Logic.ClientAccount
        Get
            If _CurrentClient Is Nothing Then
                Try
                    ' The account is cached after the first success; if construction throws
                    ' IndexOutOfRangeException, the field stays Nothing and the next access tries
                    ' again.
                    _CurrentClient = New Logic.ClientAccount(SessionVars.ClientId(Session))
                Catch oor As IndexOutOfRangeException
                End Try
            End If
            Return _CurrentClient
        End Get
    End Property

    Public Sub VerifyContractAccess(contractId As Integer)
        ' Responds 401 when no client could be loaded and 403 when the client exists but lacks
        ' access to the contract.
        If CurrentClient Is Nothing Then
            Respond(401, "Login required.  Try refreshing the page or logging in again.")
        ElseIf Not CurrentClient.HasContractAccess(contractId) Then
            Respond(403, "No access to contract.")
        End If
    End Sub

    Public Sub Respond(code As Integer, text As String)
        Response.Clear()
        Response.StatusCode = code
        Response.Write(text)
        ' Response.End raises ThreadAbortException, so no code after a Respond call runs, and
        ' subclasses swallow that exception.
        Response.End()
    End Sub

    Public Sub RespondSuccess(Optional text As String = "success")
        Respond(200, text)
    End Sub

    Public Sub RespondError(ex As Exception)
        ' Log returns the reference id that is shown to the caller.
        Dim logId = Log(ex)
        Dim text = String.Format("An error has occurred and logged for review. If you contact tech support, use this number for reference: {0}", logId)
        Respond(500, text)
    End Sub

End Class
