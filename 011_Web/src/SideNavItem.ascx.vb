' Renders one menu step as an li whose CSS class comes from its status and selected flag. Disabled
' and header steps, and a selected step unless forceLink is set, appear as plain text in a span;
' all other steps become a submit input named with the control's ClientID, which SideNav reads
' from the posted form to tell which step was clicked.
Imports System.Web
Imports System.Web.UI

<Serializable()>
Public Class SideNavItem
    Inherits UI.UserControl

    Public Enum ItemStatus
        Complete = 0
        Current = 1
        Disabled = 2
        Header = 3
        Subitem = 4
    End Enum

    Public Property title As String = ""
    Public Property status As ItemStatus = ItemStatus.Disabled
    Public Property selected As Boolean = False
    Public Property forceLink As Boolean = False

    Protected Overrides Sub Render(writer As HtmlTextWriter)
        ' Double and single quotes are removed from the title before it is written as text or as
        ' the value attribute.
        Dim rgx As New System.Text.RegularExpressions.Regex("[""']")
        Dim escTitle = rgx.Replace(title, "")
        writer.AddAttribute("class", _GetStatus())
        writer.RenderBeginTag("li") ' Start <li>
        ' A selected step is shown as text unless forceLink is set, so the current step is not
        ' clickable by default.
        If (status = SideNavItem.ItemStatus.Disabled Or status = ItemStatus.Header Or (selected And Not forceLink)) Then
            writer.RenderBeginTag("span") ' Start <span>
            writer.Write(escTitle)
            writer.RenderEndTag() ' End </span>
        Else
            writer.AddAttribute("value", escTitle)
            writer.AddAttribute("name", ClientID)
            writer.AddAttribute("type", "submit")
            writer.RenderBeginTag("input") ' Start <input>
            writer.RenderEndTag() ' End </input>
        End If
        writer.RenderEndTag() ' End </li>
    End Sub

    ''' <summary>
    ''' Leaves the defaults: empty title, Disabled status, not selected, no forced link.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(title As String, status As SideNavItem.ItemStatus)
        Me.title = title
        Me.status = status
    End Sub

    Private Function _GetStatus() As String
        ' A selected Complete step gets "selected complete"; a Subitem also gets "hidden", and an
        ' unknown status yields only the modifier.
        Dim modifier = If(selected, "selected ", "")
        Select Case status
            Case ItemStatus.Complete
                Return modifier & "complete"
            Case ItemStatus.Current
                Return modifier & "current"
            Case ItemStatus.Disabled
                Return modifier & "disabled"
            Case ItemStatus.Header
                Return modifier & "header"
            Case ItemStatus.Subitem
                Return modifier & "subitem hidden"
            Case Else
                Return modifier
        End Select
    End Function
End Class
