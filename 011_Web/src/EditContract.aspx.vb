' Creates or edits a service contract, which is stored as a Customer row plus a linked
' ServiceContract row. Page_Load works out the contract and parent ids from the query string or
' the database, checks access and the "Edit Subcontract" permission, and fills the form with
' _FillData on the first request. btnSave_Click inserts or updates both rows, then rewrites the
' current account's mapping row. Both buttons return to the parent's contract list. Load runs
' before the click handlers on every postback, so both ids are set again before either handler
' uses them.
Imports System.Data.SqlClient
Imports Logic

Public Class EditContract
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Zero means a new contract is being added; any other value is the ServiceContract ID being
    ''' edited.
    ''' </summary>
    Public Property contractId() As Integer
    ''' <summary>
    ''' The owning contract: the cid parameter when adding, otherwise the Customer's
    ''' OwnerContractId. It is used for the access check and the return links.
    ''' </summary>
    Public Property parentId() As Integer
    Protected Sub Page_Load() Handles Me.Load
        Try
            Me.contractId = Logic.Conversion.ToInteger(Request.Params("id"))

            If Me.contractId = 0 Then
                ' adding parent CID is provided
                Me.parentId = Logic.Conversion.ToInteger(Request.Params("cid"))
            Else ' editing existing contract
                ' loading parentID
                Using cn As New SqlConnection(Database.ConnectionString)
                    cn.Open()

                    Dim cmd As New SqlCommand("SELECT c.OwnerContractId
                        FROM ServiceContract sc
                        LEFT JOIN Customer c ON c.ID=sc.CustomerID
                        WHERE sc.ID=@contractId", cn)
                    cmd.Parameters.AddWithValue("contractId", Me.contractId)
                    ' If no row matches, ExecuteScalar returns Nothing, which converts to 0. A
                    ' NULL OwnerContractId raises a cast exception, which is logged below.
                    Me.parentId = CType(cmd.ExecuteScalar(), Integer)
                End Using
            End If

            ' The HttpException thrown for a missing permission is also caught by the general
            ' handler, so the user reaches the error page instead of a bare 403.
            Master.CurrentClient.VerifyContractOrAgencyAccess(Me.parentId)
            Dim currentUserPermissions As List(Of String) = Master.CurrentClient.Permissions

            If Not currentUserPermissions.Contains("Edit Subcontract") Then
                Throw New System.Web.HttpException(403, "Forbidden")
            End If

            ' Controls are filled only on the first request, so edits that were posted back are
            ' not overwritten before btnSave_Click reads them.
            If Not Page.IsPostBack Then
                Me.Master.SetParentPage("Contracts.aspx?cid=" & Me.parentId)
                _FillData()
            End If
        Catch ex As Threading.ThreadAbortException
            ' Rethrown without logging, so a thread abort, such as the one Response.Redirect
            ' raises to end a response, is not recorded as an error.
            Throw
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("Contracts.aspx?cid=" & Me.parentId)
    End Sub

    Private Sub btnSave_Click() Handles btnSave.Click
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            ' One command carries every statement below. Its parameters are added once, and only
            ' the text changes between steps.
            Dim cmd As New SqlCommand("", cn)
            cmd.Parameters.AddWithValue("accountId", Me.Master.CurrentClient.id)
            cmd.Parameters.AddWithValue("modifiedBy", "[Web: " & Master.CurrentClient.username & "]")
            cmd.Parameters.AddWithValue("parentId", Me.parentId)
            cmd.Parameters.AddWithValue("contractId", Me.contractId)
            cmd.Parameters.AddWithValue("name", txtName.Text)
            ' Both the status text and the InActive bit come from the same checkbox, so the two
            ' tables stay consistent.
            cmd.Parameters.AddWithValue("status", If(chkActive.Checked, "Active", "InActive"))
            cmd.Parameters.AddWithValue("isInActive", Not chkActive.Checked)

            If Me.contractId = 0 Then ' inserting new
                ' The Customer insert must run first. The ServiceContract insert takes @@IDENTITY
                ' from it as customerID, and the final SELECT @@IDENTITY then returns the new
                ' ServiceContract ID.
                cmd.CommandText = "INSERT INTO Customer (
                        name,address1,address2,city,state,zip,phone1,phone2,fax,email,website,
                        primaryContact,primaryContactPhone1,primaryContactPhone2,primaryContactFax,primaryContactEmail,primaryContactAddress,primaryContactCity,primaryContactState,primaryContactZip,
                        secondaryContact,secondaryContactPhone1,secondaryContactPhone2,secondaryContactFax,secondaryContactEmail,secondaryContactAddress,secondaryContactCity,secondaryContactState,secondaryContactZip,
                        DOTNumber,Notes,InActive,IFTAApplicable,HASMAT,passengerCarrier,
                        enteredBy,enteredDate,editedBy,editedDate,ownerContractId)
                    VALUES (
                        @name,'','','','','','','','','','',
                        '','','','','','','','','',
                        '','','','','','','','','',
                        '','',@isInActive,0,0,0,
                        @modifiedBy,GETDATE(),@modifiedBy,GETDATE(),@parentId);
                    INSERT INTO ServiceContract (
                        customerID,contractDate,billPeriodId,billAmount,contractManagerId,
                        billTo,address1,address2,city,state,zip,phone1,phone2,fax,email,
                        primaryContact,primaryContactPhone1,primaryContactPhone2,primaryContactFax,primaryContactEmail,primaryContactAddress,primaryContactCity,primaryContactState,primaryContactZip,
                        secondaryContact,secondaryContactPhone1,secondaryContactPhone2,secondaryContactFax,secondaryContactEmail,secondaryContactAddress,secondaryContactCity,secondaryContactState,secondaryContactZip,
                        status,enteredDate,enteredBy,editedDate,editedBy,
                        dername,derphone,deremail)
                    VALUES (
                        @@IDENTITY,GETDATE(),5,0,-1,
                        '','','','','','','','','','',
                        '','','','','','','','','',
                        '','','','','','','','','',
                        @status,GETDATE(),@modifiedBy,GETDATE(),@modifiedBy,
                        '','','')
                    SELECT @@IDENTITY;"

                Me.contractId = CType(cmd.ExecuteScalar(), Integer)
            Else ' updating contract record
                ' The Customer row is found through the contract's CustomerID, because only the
                ' contract ID is known here.
                cmd.CommandText = "UPDATE Customer SET InActive=@isInActive,name=@name,editedBy=@modifiedBy,editedDate=GETDATE()
                        WHERE ID=(SELECT CustomerID FROM ServiceContract WHERE ID=@contractId);
                    UPDATE ServiceContract SET Status=@status,editedBy=@modifiedBy,editedDate=GETDATE()
                        WHERE ID=@contractId"

                cmd.ExecuteNonQuery()
            End If

            ' Deleting before inserting leaves exactly one mapping row for this account and
            ' contract, whether the contract is new or existing.
            cmd.CommandText = "DELETE FROM web_ClientContractsMap
                    WHERE clientId=@accountId AND contractId=@contractId;
                INSERT INTO web_ClientContractsMap (clientId,contractId)
                    VALUES (@accountId,@contractId);"

            ' This parameter still holds 0 after an insert, so it must be refreshed with the new
            ' ID before the mapping is written.
            cmd.Parameters("contractId").Value = Me.contractId
            cmd.ExecuteNonQuery()
        End Using

        Response.Redirect("Contracts.aspx?cid=" & Me.parentId)
    End Sub

#Region "Data Handling"
    Private Sub _FillData()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            Dim cmd As New SqlCommand("SELECT sc.status,c.Name
                FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID
                WHERE sc.ID=@contractId", cn)
            cmd.Parameters.AddWithValue("contractId", Me.contractId)
            Dim rows As SqlDataReader = cmd.ExecuteReader

            ' If no row is found, the controls keep their markup defaults. For example, when
            ' adding, contractId 0 matches nothing and the form stays blank.
            If Not rows.Read Then
                Exit Sub
            End If

            txtName.Text = CType(rows("Name"), String)
            hidOldName.Value = CType(rows("Name"), String)
            chkActive.Checked = (rows("Status") = "Active")
            ' The original values are kept in hidden fields; the Boolean is stored as the text
            ' "True" or "False".
            hidOldActive.Value = (rows("Status") = "Active")
        End Using
    End Sub
#End Region

End Class
