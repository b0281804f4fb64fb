''' <summary>
''' A sales prospect: its name (required), source, salesman and reference on the first page, its tabs on the others.
''' Opened by the MDI, the Sales and Search Navigators. The tabs are made by class name when present in the program
''' or its C# half and called late-bound with the calls each has (Initialize, UpdatePerPermissions, SetValues).
''' </summary>
Public Class ProspectEntry
    Inherits EntryForm

    ''' <summary>
    ''' Set by LoadById or LoadNew; Save and every tab's SetValues work on this same object.
    ''' </summary>
    Private _prospect As Logic.Prospect
    Private _monitor As SaveMonitor
    ''' <summary>
    ''' One pool per window, made in the constructor and handed to every tab through Initialize.
    ''' </summary>
    Private _threadPool As Logic.ThreadPool
    ''' <summary>
    ''' Holds only the tabs that _NewTab could create; the Prospect Info tab is a typed field and is
    ''' called directly rather than through _Call.
    ''' </summary>
    Private _tabs As New List(Of Object)

    ''' <summary>
    ''' Declared before the fields below, because field initializers run in declaration order and
    ''' _AddPage on the next line already adds a page to this control.
    ''' </summary>
    Friend tabs As New TabControl With {.Location = New Point(0, 0), .Size = New Size(760, 520), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    ''' <summary>
    ''' _AddPage calls FieldsOn for this page, so the AddField initializers that follow are placed
    ''' on it; a field declared after another _AddPage would go to that page.
    ''' </summary>
    Friend tabProspect As TabPage = _AddPage("Prospect")
    Friend txtName As TextBox = AddField("Name", New TextBox)
    Friend ddlSource As ComboBox = AddField("Source", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlSoldBy As ComboBox = AddField("Sold By", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtReference As TextBox = AddField("Reference", New TextBox)
    Friend tabProspectInfo_Contents As New ProspectEntry_ProspectInfo With {.Dock = DockStyle.Fill}

    Sub New()
        Me.Text = "Prospect"
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.ClientSize = New Size(760, 560)
        Me.Controls.Add(tabs)
        ' The control is 520 high in a 560 client area, so the two buttons sit in the strip below
        ' the tabs and stay pinned to the bottom right when the window is resized.
        btnSave.Location = New Point(580, 528)
        btnClose.Location = New Point(668, 528)
        btnSave.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(btnSave)
        Me.Controls.Add(btnClose)
        _AddPage("Prospect Info").Controls.Add(tabProspectInfo_Contents)

        _threadPool = New Logic.ThreadPool(Me)
        tabProspectInfo_Contents.Initialize(_threadPool)
        ' Each pair is a page title and a class name; a class that cannot be created produces no
        ' page at all, so these pages appear only where the program has them.
        For Each hosted In {({"New Client Info", "ProspectEntry_NewClientInfo"}), ({"Staff", "ProspectEntry_ProspectStaff"}), ({"Contacts && Notes", "ProspectEntry_ContactsNotes"})}
            Dim contents = _NewTab(hosted(1))
            If contents Is Nothing Then Continue For
            _AddPage(hosted(0)).Controls.Add(contents)
            contents.Dock = DockStyle.Fill
            _tabs.Add(contents)
            _Call(contents, "Initialize", _threadPool)
            ' Permissions are applied only while someone is logged in; otherwise the tab keeps
            ' whatever state Initialize left it in.
            If Logic.User.current IsNot Nothing Then _Call(contents, "UpdatePerPermissions", Logic.User.current.GeneratePermissionFunc)
        Next

        ' Made after every page exists.
        _monitor = New SaveMonitor(Me, tabProspect)
    End Sub

    Private Function _AddPage(title As String) As TabPage
        Dim page As New TabPage(title) With {.AutoScroll = True}
        tabs.TabPages.Add(page)
        FieldsOn(page)
        Return page
    End Function

    ''' <summary>A new tab of the given class from whichever part of the program has it as a control; Nothing while none does.</summary>
    Private Shared Function _NewTab(name As String) As Control
        ' GUI.CSharp is tried first, so a class present in both wins from there:
        ' "ProspectEntry_ProspectStaff" is looked up as "GUI.ProspectEntry_ProspectStaff,
        ' GUI.CSharp" and then as "GUI.ProspectEntry_ProspectStaff, GUI"; a missing assembly is
        ' passed over and the next one tried.
        For Each part In {"GUI.CSharp", "GUI"}
            Dim t As Type = Nothing
            Try
                t = Type.GetType("GUI." & name & ", " & part)
            Catch ex As IO.FileNotFoundException
            End Try
            ' A type that exists but is not a Control is skipped just as if it were absent.
            If t IsNot Nothing AndAlso GetType(Control).IsAssignableFrom(t) Then Return CType(Activator.CreateInstance(t), Control)
        Next
        Return Nothing
    End Function

    Private Shared Sub _Call(tab As Object, name As String, arg As Object)
        ' A tab without the named public method is simply not called, which is how each tab takes
        ' only the calls it has.
        If tab.GetType().GetMethod(name) IsNot Nothing Then CallByName(tab, name, CallType.Method, arg)
    End Sub

    Public Sub LoadById(prospectId As Integer)
        _prospect = New Logic.Prospect(prospectId)
        _FillData()
    End Sub

    Public Sub LoadNew()
        _prospect = New Logic.Prospect
        _FillData()
        ' A new prospect always opens on the first page, where the required name is.
        tabs.SelectedTab = tabProspect
    End Sub

    Private Sub _FillData()
        Me.Text = If(_prospect.id = 0, "Prospect - New", "Prospect - " & _prospect.name)
        txtName.Text = _prospect.name
        FillList(ddlSource, Logic.ProspectSource.List(), _prospect.sourceID)
        FillList(ddlSoldBy, Logic.Employee.ListActive(), _prospect.soldByID)
        txtReference.Text = _prospect.reference
        tabProspectInfo_Contents.SetValues(_prospect)
        ' The hosted tabs are given the prospect only once it has an id; the Prospect Info page is
        ' always given it, so it also shows for a new one.
        If _prospect.id > 0 Then
            For Each contents In _tabs
                _Call(contents, "SetValues", _prospect)
            Next
        End If
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the prospect; False (nothing saved) while the name is empty.</summary>
    Public Function Save() As Boolean
        If Not Require(txtName, txtName.Text.Trim.Length > 0) Then
            tabs.SelectedTab = tabProspect
            Return False
        End If
        Try
            ' Tabs that have GetUserEdits take their edits before the prospect is saved, and only
            ' for a prospect that already exists, matching SetValues in _FillData.
            If _prospect.id > 0 Then _tabs.Where(Function(t) t.GetType().GetMethod("GetUserEdits") IsNot Nothing).ToList().ForEach(Sub(t) CallByName(t, "GetUserEdits", CallType.Method))
            _prospect.name = txtName.Text.Trim
            _prospect.sourceID = ddlSource.SelectedId
            _prospect.soldByID = ddlSoldBy.SelectedId
            _prospect.reference = txtReference.Text
            _prospect.Save(Logic.User.current.username)
            ' Runs after the Prospect row is saved, because this page writes its columns with
            ' UPDATEs by that id.
            tabProspectInfo_Contents.Save(_prospect.id)
            _monitor.SignalSave(btnSave)
            ' Reloading refills every page from the database; for a prospect that was new, this is
            ' the first _FillData where the id is above zero, so the hosted tabs now get SetValues
            ' as well.
            LoadById(_prospect.id)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving prospect.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
