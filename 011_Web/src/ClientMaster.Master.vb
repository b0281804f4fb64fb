' Sets up the signed-in client and the selected contract for every client page; this master is
' itself nested under SiteMaster. Page_Init loads the client from the session or sends the user to
' the login page with a return URL, reads the cid value, then redirects to the first contract's
' dashboard or away when access fails. Page_Load then shows navigation links by permission name on
' the first request. On every request it also looks up the contract's customer name and hides the
' subcontracts link unless the contract is flagged as an employment agency. Content pages can read
' CurrentClient and CurrentContractId once Init has run.
Imports System.Collections.Generic
Imports Logic
Imports System.Data.SqlClient

Public Class ClientMaster
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Typed access to the outer master page that this master is nested inside.
    ''' </summary>
    Public ReadOnly Property Master() As SiteMaster
        Get
            Return DirectCast(MyBase.Master, SiteMaster)
        End Get
    End Property
    Public Property CurrentClient() As ClientAccount
    Public Property CurrentContractId() As Integer
    ''' <summary>
    ''' Shown as-is unless Page_Load finds a customer name for the contract.
    ''' </summary>
    Public Property CurrentContractName As String = "(no contract selected)"
    Public Property ActiveItem As String

    ''' <summary>Whether the current contract has child contracts (ServiceContractParentChildMap).</summary>
    Public ReadOnly Property HasChildren As Boolean
        Get
            ' Each read opens a new connection and counts map rows whose ParentID is the current
            ' contract, so read it once per use rather than in a loop.
            Using conn As New SqlConnection(Database.ConnectionString)
                conn.Open()
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM ServiceContractParentChildMap WHERE ParentID=@contractId", conn)
                cmd.Parameters.AddWithValue("contractId", CurrentContractId)
                Return ToInteger(cmd.ExecuteScalar()) > 0
            End Using
        End Get
    End Property

    Public Sub SetParentPage(filename As String)
        ' Keeps the text before the first dot: "Drivers.aspx" gives "Drivers", and
        ' "Report.v2.aspx" gives "Report".
        ActiveItem = filename.Split("."c).First()
    End Sub

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try
            Dim clientId As Integer = SessionVars.ClientId(Session)
            If clientId > 0 Then
                CurrentClient = New ClientAccount(clientId)
            Else
                Dim currentPage As String = IO.Path.GetFileName(Request.Url.LocalPath.ToLower())
                Dim ru As String = Request.Url.ToString()
                ' The full current URL is URL-encoded so its own query string stays inside the
                ' single r parameter. Redirect ends the request with a ThreadAbortException, which
                ' the first Catch swallows, so the code below does not run for an anonymous user.
                Response.Redirect("/Client/Login.aspx?r=" & System.Web.HttpUtility.UrlEncode(ru))
            End If

            CurrentContractId = ToInteger(Request.QueryString("cid"))

            If CurrentContractId = 0 And CurrentClient.ContractIds.Count > 0 Then
                ' With no cid and contract ids such as 12 and 40, the user lands on
                ' Dashboard.aspx?cid=12.
                Response.Redirect("/Client/Dashboard.aspx?cid=" & CurrentClient.ContractIds.First())
            Else
                If Not CurrentClient.HasContractAccess(CurrentContractId) Then
                    Response.Redirect("./")
                End If
            End If


        Catch ex1 As Threading.ThreadAbortException
            ' do nothing (we probably called Response.Redirect)
        Catch ex As Exception
            ' Any other failure is logged, and the returned log id is passed to the error page.
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            dsContracts.ConnectionString = Database.ConnectionString

            If Not Page.IsPostBack Then
                Dim permissions As List(Of String) = CurrentClient.Permissions

                ' The permission checks run only on the first request of a page; on postbacks the
                ' links keep the visibility they already had.
                phNavRecruiting.Visible = permissions.Contains("View Applications Page") Or permissions.Contains("View Qualified Drivers")
                phNavDrivers.Visible = permissions.Contains("View Drivers Page")
                phNavTests.Visible = permissions.Contains("View Tests Page")
                phNavVehicles.Visible = permissions.Contains("View Vehicles Page")
                phNavTraining.Visible = permissions.Contains("View Training Page")
                phNavRoadsideInspections.Visible = permissions.Contains("View Roadside Inspections Page")
                phNavAccidents.Visible = permissions.Contains("View Accidents Page")
                phNavSafetyScores.Visible = permissions.Contains("View Safety Scores Page")
                phNavContracts.Visible = permissions.Contains("View Subcontracts")
                phNavRegistrationDocs.Visible = permissions.Contains("View Carrier Registration & Permits Page")
                phNavDocumentUpload.Visible = permissions.Contains("View Document Upload Page")
                phNavCompanyPolicies.Visible = permissions.Contains("View Company Policies & Forms Page")

            End If

            ' Runs on postbacks too, so the contract name and the subcontracts rule apply on every
            ' request.
            If CurrentContractId > 0 Then
                Using conn As New SqlConnection(Database.ConnectionString)
                    conn.Open()
                    Dim cmd1 As New SqlCommand("SELECT cust.[Name], ISNULL(sc.IsEmploymentAgency,0)
                        FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerId 
                        WHERE sc.ID=@contractId", conn)
                    cmd1.Parameters.AddWithValue("contractId", CurrentContractId)
                    Dim reader1 As SqlDataReader = cmd1.ExecuteReader()
                    Dim found As Boolean = reader1.Read()
                    If found AndAlso Not IsDBNull(reader1(0)) Then CurrentContractName = CStr(reader1(0))
                    ' A missing contract row or an agency flag of 0 hides the subcontracts link
                    ' even when the permission allows it. ISNULL in the query turns a null flag
                    ' into 0, so CBool always receives a value.
                    If Not found OrElse CBool(reader1(1)) = False Then
                        phNavContracts.Visible = False
                    End If
                End Using
            End If

        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

End Class
