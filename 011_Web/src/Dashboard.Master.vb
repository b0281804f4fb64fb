' Builds the dashboard side navigation for a client. On first load it turns the current client's
' permissions into a list of page links. It then reads each active contract mapped to the
' session's client and adds one header per contract, with one subitem per permitted page, each
' link carrying that contract's id as cid. The current page key comes from SetParentPage or from
' the request file name plus the cid query value, and it is compared against each generated link
' to mark the selected item. Any failure during load is logged and the user is redirected to the
' error page with the logged id.
Imports System.Web.UI

Public Class DashboardMaster
    Inherits MasterPage

    ''' <summary>
    ''' Key of the page to highlight, in the form file?cid=N; Nothing means no content page has set
    ''' it.
    ''' </summary>
    Private _parentPage As String = Nothing

    ''' <summary>
    ''' Exposes the outer master as ClientMaster, which supplies the current client and permissions
    ''' used by _BuildLinks; the DirectCast throws if the outer master is another type.
    ''' </summary>
    Public ReadOnly Property Master As ClientMaster
        Get
            Return DirectCast(MyBase.Master, ClientMaster)
        End Get
    End Property

    ''' <summary>
    ''' A content page's Load runs before this master's Load, so a value set here there takes
    ''' precedence over the default built in Page_Load.
    ''' </summary>
    Public Sub SetParentPage(filename As String)
        _parentPage = filename
    End Sub

    Private Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            Dim clientId As String = Request.QueryString("cid")
            ' For a request to Drivers.aspx?cid=12 this yields Drivers.aspx?cid=12, the same form
            ' _BuildLinks gives each link, so that item is selected; without cid the key ends in
            ' ?cid= and matches no link.
            If _parentPage Is Nothing Then _parentPage = System.IO.Path.GetFileName(Request.PhysicalPath) & "?cid=" & clientId

            ' Links are added only on the first request and are not rebuilt here on postbacks,
            ' while the current page is set on every request.
            If Not Page.IsPostBack Then
                _BuildLinks()

                nav.SetFooter("<nav><li class='complete'><a href='https://portal-files.example/' target='_blank'>Company Sharefile</a></li></nav>")
            End If

            nav.SetCurrentPage(_parentPage)
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub nav_LinkClicked(item As SideNav.MenuItem) Handles nav.LinkClicked
        ' This interrupts postbacks so the side-nav works

        Response.Redirect(item.target)
    End Sub

    Private Sub _BuildLinks()
        ' Find all of the active contracts and loop through each to add its pages
        Dim links As New List(Of Link)

        ' Page links are derived once from permissions and repeated under every contract;
        ' Recruiting appears if either of its two permissions is present.
        Dim permissions As List(Of String) = Master.CurrentClient.Permissions
        If permissions.Contains("View Applications Page") Or permissions.Contains("View Qualified Drivers") Then links.Add(New Link("Driver Recruiting", "Recruiting.aspx"))
        If permissions.Contains("View Drivers Page") Then links.Add(New Link("Drivers", "Drivers.aspx"))
        If permissions.Contains("View Tests Page") Then links.Add(New Link("Drug & Alcohol Tests", "DrugAlcoholTests.aspx"))
        If permissions.Contains("View Vehicles Page") Then links.Add(New Link("Vehicles", "Vehicles.aspx"))
        If permissions.Contains("View Training Page") Then links.Add(New Link("Training", "Training.aspx"))
        If permissions.Contains("View Roadside Inspections Page") Then links.Add(New Link("Roadside Inspections", "RoadsideInspections.aspx"))
        If permissions.Contains("View Accidents Page") Then links.Add(New Link("Accidents", "Accidents.aspx"))
        If permissions.Contains("View Safety Scores Page") Then links.Add(New Link("Safety Scores", "SafetyScores.aspx"))
        If permissions.Contains("View Document Upload Page") Then links.Add(New Link("Document Uploads", "DocumentUploads.aspx"))

        ' The Contracts link needs both this permission and an employment-agency contract.
        Dim showContract As Boolean = permissions.Contains("View Subcontracts")

        Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            conn.Open()

            ' Employment agencies sort first, with a null flag treated as not one, then by
            ' customer name and id, which fixes the header order.
            Using cmd As New SqlClient.SqlCommand("SELECT sc.id, cust.[Name], sc.IsEmploymentAgency
                FROM web_ClientContractsMap map LEFT JOIN ServiceContract sc ON sc.id=map.contractId LEFT JOIN Customer cust ON cust.id=sc.CustomerID
                WHERE map.clientId=@clientId AND sc.status='Active'
                ORDER BY ISNULL(sc.IsEmploymentAgency,0) DESC, cust.[Name], sc.id", conn)

                ' Filters by the session's client id, not the cid query value.
                cmd.Parameters.AddWithValue("clientId", SessionVars.ClientId(Session))

                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read
                        Dim contractId As Integer = rdr(0)
                        Dim title As String = rdr(1)
                        Dim isEmploymentAgency As Boolean = Logic.Conversion.ToBoolean(rdr(2))

                        ' Each contract becomes a header without a link; its pages follow as
                        ' subitems until the next header.
                        nav.Add(title, Nothing, SideNavItem.ItemStatus.Header, False)

                        If isEmploymentAgency And showContract Then
                            ' Contract 7 gives Contracts.aspx?cid=7, selected only if the page key
                            ' is exactly that string.
                            Dim url As String = "Contracts.aspx?cid=" & contractId
                            Dim navItem As SideNavItem = nav.Add("Contracts", url, SideNavItem.ItemStatus.Subitem, False)
                            navItem.selected = _parentPage = url
                            navItem.forceLink = True
                        End If

                        For Each link As Link In links
                            Dim linkTitle As String = link.Title
                            ' Here cid is the contract id, e.g. Vehicles under contract 7 gives
                            ' Vehicles.aspx?cid=7.
                            Dim linkHref As String = link.Filename & "?cid=" & contractId

                            Dim navItem As SideNavItem = nav.Add(linkTitle, linkHref, SideNavItem.ItemStatus.Subitem, False)
                            navItem.selected = _parentPage = linkHref
                            navItem.forceLink = True
                        Next
                    Loop
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Title and file name of a permitted page; the contract id is appended per contract when the
    ''' nav item is built.
    ''' </summary>
    Private Class Link
        Public Property Title As String
        Public Property Filename As String

        Public Sub New(title As String, filename As String)
            Me.Title = title
            Me.Filename = filename
        End Sub
    End Class
End Class
