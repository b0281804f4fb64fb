' Builds a step-by-step side menu from SideNavItem child controls held in `list`, with a parallel
' `_links` list of targets, so index i in both refers to the same step because Add appends to both
' together. The view-state overrides save each item's target, title, status and force-link flag
' and replay them through Add on postback, so the child controls exist again before Page_Load
' looks for the submit button that was pressed and raises LinkClicked. The Get methods derive the
' current, previous and next steps and the progress text from each item's selected flag.
Imports System.Web
Imports Web.SideNavItem.ItemStatus

Public Class SideNav
    Inherits UI.UserControl

    Public Class MenuItem
        Property target As String
        Property status As SideNavItem.ItemStatus

        Public Sub New(target As String, status As SideNavItem.ItemStatus)
            Me.target = target
            Me.status = status
        End Sub

        ''' <summary>
        ''' index must be valid in both lst and ctls, and that control must be a SideNavItem, or the
        ''' lookup or cast throws.
        ''' </summary>
        Public Sub New(lst As List(Of String), ctls As System.Web.UI.ControlCollection, index As Integer)
            Dim nav = CType(ctls(index), SideNavItem)
            target = lst(index)
            status = nav.status
        End Sub
    End Class

    Public Event LinkClicked(item As MenuItem)

    Private _links As New List(Of String)

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        '/// Always use button to deliver POST value to prevent browser from finding hidden labels
        If Page.IsPostBack Then
            ' A submit input sends its name only when it is the button pressed, so a non-null form
            ' entry under an item's ClientID marks the clicked item.
            For Each lnk As SideNavItem In list.Controls
                Dim name = lnk.ClientID
                Dim param = Request.Form(name)
                If Not param Is Nothing Then
                    ' Add set each item's ID to its position, so the text after the last
                    ' underscore is that index; a ClientID ending in "_3" gives 3.
                    Dim startpos = name.LastIndexOf("_"c)
                    Dim i = name.Substring(startpos + 1)
                    RaiseEvent LinkClicked(New MenuItem(_links, list.Controls, CInt(i)))
                End If
            Next
        End If
    End Sub

    Public Function Add(title As String,
                        target As String,
                        status As SideNavItem.ItemStatus,
                        Optional forceLink As Boolean = False) As SideNavItem
        Dim lnk As New SideNavItem(title, status)
        ' The item is marked selected when its target equals the file name of the page being
        ' served, such as "Step2.aspx" for a request to that file.
        lnk.selected = (target = IO.Path.GetFileName(Request.PhysicalPath))
        lnk.forceLink = forceLink
        ' This position-based ID is what Page_Load parses back out of ClientID.
        lnk.ID = _links.Count
        list.Controls.Add(lnk)
        _links.Add(target)
        Return lnk
    End Function

    ''' <summary>
    ''' Needs at least one item, or index 0 is out of range.
    ''' </summary>
    Public Function GetFirst() As MenuItem
        Return New MenuItem(_links, list.Controls, 0)
    End Function

    Public Sub SetCurrentPage(filename As String)
        For i = 0 To _links.Count - 1
            Dim lnk = CType(list.Controls(i), SideNavItem)
            lnk.selected = (_links(i) = filename)
        Next
    End Sub

    Public Sub SetFooter(footer As String)
        litFooter.Text = footer
    End Sub

    ''' <summary>
    ''' Returns the first selected item, or Nothing when none is selected.
    ''' </summary>
    Public Function GetCurrent() As MenuItem
        For i = 0 To _links.Count - 1
            Dim nav = CType(list.Controls(i), SideNavItem)
            If nav.selected Then Return New MenuItem(_links, list.Controls, i)
        Next
        Return Nothing
    End Function

    Public Function GetCurrentTitle() As String
        For i = 0 To _links.Count - 1
            Dim nav = CType(list.Controls(i), SideNavItem)
            If nav.selected Then Return nav.title
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Starts at 1 because the first step has no predecessor; if the first step is selected the
    ''' result is Nothing.
    ''' </summary>
    Public Function GetPrevious() As MenuItem
        For i = 1 To _links.Count - 1
            Dim nav = CType(list.Controls(i), SideNavItem)
            If nav.selected Then Return New MenuItem(_links, list.Controls, i - 1)
        Next
        Return Nothing
    End Function

    Public Function GetNext() As MenuItem
        ' Stops one short of the end so i + 1 stays in range; the last step is handled below.
        For i = 0 To _links.Count - 2
            Dim nav = CType(list.Controls(i), SideNavItem)
            If nav.selected Then Return New MenuItem(_links, list.Controls, i + 1)
        Next
        Dim final = CType(list.Controls(list.Controls.Count - 1), SideNavItem)
        ' After the final step the next target is a Disabled item pointing to Submit.aspx.
        If final.selected Then Return New MenuItem("Submit.aspx", SideNavItem.ItemStatus.Disabled)
        Return Nothing
    End Function

    Public Function GetPercent() As String
        Dim pct = "0% Complete"
        ' With 6 steps and the third selected (i=2), this gives 2/5*100 = "40% Complete". The
        ' last step reads 100%.
        For i = 0 To _links.Count - 1
            Dim nav = CType(list.Controls(i), SideNavItem)
            If nav.selected Then
                pct = Math.Round((i / Math.Max(_links.Count - 1, 1)) * 100, 0) & "% Complete"
                Exit For
            End If
        Next
        Return pct
    End Function

    ''' <summary>
    ''' Slot order must match SaveViewState: 0 base state, 1 targets, 2 titles, 3 statuses, 4
    ''' force-link flags. Rebuilding through Add recomputes selected from the request path instead
    ''' of restoring it.
    ''' </summary>
    Protected Overrides Sub LoadViewState(savedState As Object)
        Dim aState() As Object = CType(savedState, Object())
        MyBase.LoadViewState(aState(0))
        Dim lnks = aState(1)
        Dim ttls = aState(2)
        Dim sts = aState(3)
        Dim fcs = aState(4)
        For i = 0 To ttls.Count - 1
            Add(ttls(i), lnks(i), sts(i), fcs(i))
        Next
    End Sub

    Protected Overrides Function SaveViewState() As Object
        Dim aState(4) As Object
        Dim ttls As New List(Of String)
        Dim sts As New List(Of String)
        Dim fcs As New List(Of Boolean)
        For Each lnk As SideNavItem In list.Controls
            ttls.Add(lnk.title)
            ' The status is stored as text and converted back to ItemStatus when LoadViewState
            ' passes it to Add.
            sts.Add(lnk.status)
            fcs.Add(lnk.forceLink)
        Next
        aState(0) = MyBase.SaveViewState()
        aState(1) = _links
        aState(2) = ttls
        aState(3) = sts
        aState(4) = fcs
        Return aState
    End Function
End Class
