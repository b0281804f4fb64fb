' Edits one automatic notification setting for a contract. Page_Load reads the setting id,
' contract id and default id from the request. It then checks contract access and the "Auto
' Notification Settings" permission. On the first load only, it fills the form from either the
' contract's own row or a default row stored under ContractID 0. Saving inserts a new contract row
' or updates the existing one, then returns to the settings list; failures are logged and sent to
' the error page.
Imports System.Data.SqlClient
Imports System.Web
Imports Logic

Partial Public Class EditAutoServerSetting
    Inherits System.Web.UI.Page

    Private Sub Page_Load() Handles Me.Load
        Try
            id = Logic.Conversion.ToInteger(Request.Params("id"))
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            DefID = Logic.Conversion.ToInteger(Request.Params("mid"))


            ' Access to the contract is checked before the permission test. A 403 thrown here is
            ' caught by the general handler below, logged, and turned into a redirect to the error
            ' page.
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim toolPermissions As List(Of String) = Master.CurrentClient.Permissions
            If (Not toolPermissions.Contains("Auto Notification Settings")) Then
                Throw New HttpException(403, "Forbidden")
            End If

            ' Filling only on the first request keeps postbacks from overwriting the user's edits
            ' with database values before btnSave_Click reads them.
            If Not Page.IsPostBack Then
                Master.SetParentPage("AutoServerSettings.aspx?cid=" & contractId)
                _FillData()
            End If
        Catch ex As Threading.ThreadAbortException
            ' Response.Redirect ends the response by raising ThreadAbortException; rethrowing it
            ' keeps normal redirects from being logged as errors.
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)

            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("AutoServerSettings.aspx?cid=" & contractId)
    End Sub

    Private Sub btnSave_Click() Handles btnSave.Click
        If (Not Page.IsValid) Then Exit Sub
        Try
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()

                ' With no contract id nothing is written, but the user is still redirected to the
                ' list.
                If (contractId > 0) Then
                    Dim cm As New SqlCommand("", cn)
                    ' txtID holds "0" when the form was filled for a contract with no row of its
                    ' own, so saving creates one. For example, id=0 with mid=3 loads default row 3
                    ' and inserts a copy under the current contract.
                    If (txtID.Text = "0") Then
                        cm.CommandText = "INSERT INTO AutomationServer_Alert2 " &
                                                    "(ContractID, Category, Item, EmailContractSpecialist, EmailClient, EmailDriver, DaysInAdvance, CreateIssue, CreateIssueDaysInAdvance, IssuePriority, AutoCloseIssue, Notes, EmailSubject, EmailBody, LastEditedBy, LastEditedDate) " &
                                                    "VALUES(@ContractID, @Category, @Item, @EmailContractSpecialist, @EmailClient, @EmailDriver, @DaysInAdvance, @CreateIssue, @CreateIssueDaysInAdvance, @IssuePriority, @AutoCloseIssue, @Notes, @EmailSubject, @EmailBody,@LastEditedBy, GETDATE());"
                    Else
                        ' The UPDATE changes only the email flags, days, notes, subject, body and
                        ' audit columns. The ContractID test limits it to a row owned by the
                        ' current contract.
                        cm.CommandText = "UPDATE AutomationServer_Alert2 " &
                                         "SET EmailClient=@EmailClient, EmailDriver=@EmailDriver, DaysInAdvance=@DaysInAdvance, Notes=@Notes, EmailSubject=@EmailSubject, EmailBody=@EmailBody, LastEditedBy=@LastEditedBy, LastEditedDate=GETDATE() " &
                                         "WHERE ID=@ID AND ContractID=@ContractID;"
                        cm.Parameters.AddWithValue("ID", txtID.Text)
                    End If

                    cm.Parameters.AddWithValue("ContractID", contractId)
                    cm.Parameters.AddWithValue("Category", lblCategory.Text)
                    cm.Parameters.AddWithValue("Item", lblItem.Text)
                    cm.Parameters.AddWithValue("EmailContractSpecialist", chkEmailContractSpecialist.Checked)
                    cm.Parameters.AddWithValue("EmailClient", chkEmailClient.Checked)
                    cm.Parameters.AddWithValue("EmailDriver", chkEmailDriver.Checked)
                    cm.Parameters.AddWithValue("DaysInAdvance", txtEmailDaysInAdvance.Text)
                    cm.Parameters.AddWithValue("CreateIssue", chkCreateIssue.Checked)
                    cm.Parameters.AddWithValue("CreateIssueDaysInAdvance", txtCreateIssueDaysInAdvance.Text)
                    cm.Parameters.AddWithValue("IssuePriority", txtIssuePriority.Text)
                    cm.Parameters.AddWithValue("AutoCloseIssue", chkCloseIssue.Checked)

                    cm.Parameters.AddWithValue("Notes", txtNotes.Text)
                    cm.Parameters.AddWithValue("EmailSubject", txtSubject.Text)
                    cm.Parameters.AddWithValue("EmailBody", txtBody.Text)
                    ' The editor is recorded as "[Web: username]" to mark edits made through this
                    ' page.
                    cm.Parameters.AddWithValue("LastEditedBy", "[Web: " & Master.CurrentClient.username & "]")

                    cm.ExecuteNonQuery()
                End If
            End Using

            Response.Redirect("AutoServerSettings.aspx?cid=" & contractId)
        Catch ex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)

            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub _FillData()
        Try
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()

                ' A row matches either as the contract's own setting (ID with ContractID) or as
                ' the default template (DefID with ContractID 0). Sorting ContractID descending
                ' puts the contract's row first, so rd.Read picks it when both exist. For example,
                ' with id=12, cid=7 and mid=3, row (12,7) sorts ahead of (3,0).
                Dim cm As New SqlCommand("Select * from automationserver_alert2 where ((id=@ID and ContractID=@ContractID) or (id=@DefID and ContractID=0)) ORDER BY ContractID Desc", cn)

                cm.Parameters.AddWithValue("ID", id)
                cm.Parameters.AddWithValue("ContractID", contractId)
                cm.Parameters.AddWithValue("DefID", DefID)

                Dim rd As SqlDataReader = cm.ExecuteReader
                If rd.Read Then
                    ' The requested id is stored, not the ID of the row read, so a form filled
                    ' from the default keeps the requested id.
                    txtID.Text = id
                    lblCategory.Text = rd("Category")
                    lblItem.Text = rd("Item")
                    chkEmailContractSpecialist.Checked = rd("EmailContractSpecialist")
                    chkEmailClient.Checked = rd("EmailClient")
                    chkEmailDriver.Checked = rd("EmailDriver")
                    txtEmailDaysInAdvance.Text = rd("DaysInAdvance")
                    chkCreateIssue.Checked = rd("CreateIssue")
                    txtCreateIssueDaysInAdvance.Text = rd("CreateIssueDaysInAdvance")
                    txtIssuePriority.Text = rd("IssuePriority")
                    chkCloseIssue.Checked = rd("AutoCloseIssue")
                    txtSubject.Text = rd("EmailSubject")
                    txtBody.Text = rd("EmailBody")
                    txtNotes.Text = rd("Notes")


                End If
                rd.Close()
            End Using

        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)

            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    ''' <summary>
    ''' These are set from the query string on every request in Page_Load. The save and cancel
    ''' handlers rely on them being set there first.
    ''' </summary>
    Public Property contractId As Integer
    Public Property id As Integer
    Public Property DefID As Integer

End Class
