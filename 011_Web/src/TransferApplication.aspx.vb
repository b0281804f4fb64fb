' Shows the start screen for a driver's pending transfer to a new company. On load it checks that
' the transfer belongs to the logged-in driver and is still 'transfer pending', fills in the old
' and new company names, and forwards to the saved step if one is stored. The Start button saves
' the first step and sends the driver into the transfer pages.
Imports Logic

Public Class TransferApplication
   Inherits System.Web.UI.Page

   ''' <summary>
   ''' Page_Load sets this on every request, and it runs before the click handlers, so
   ''' btnStart_Click sees the xferId from the same query string.
   ''' </summary>
   Private _transferId As Integer = 0
   Private Sub Page_Load() Handles Me.Load
      Try
         ' lookup the current status for this app
         _transferId = Logic.Conversion.ToInteger(Request.Params("xferId"))
         Dim userId As Integer = SessionVars.DriverId(Session)
         Dim contractId As Integer
         Dim currentPage As String = Nothing
         Using cn = New SqlClient.SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd = New SqlClient.SqlCommand("SELECT xfer.currentPage, cust1.Name Name1, cust2.Name Name2, sc2.id targetId
                    FROM web_DriverMoveApplication xfer
                    LEFT JOIN web_DriverApplication app ON app.id=xfer.appId
                    LEFT JOIN ServiceContract sc1 ON sc1.ID=xfer.previousContractId
                    LEFT JOIN Customer cust1 ON cust1.ID=sc1.CustomerID
                    LEFT JOIN ServiceContract sc2 ON sc2.ID=app.clientId
                    LEFT JOIN Customer cust2 ON cust2.ID=sc2.CustomerID
                    WHERE xfer.id=@transferId AND app.driverAccountId=@accountId
                      AND app.status='transfer pending'", cn)
            cmd.Parameters.AddWithValue("transferId", _transferId)
            cmd.Parameters.AddWithValue("accountId", userId)
            Dim rdr = cmd.ExecuteReader
            ' No row means an unknown id, a different driver's transfer or a status other than
            ' pending, so the driver is sent home.
            If Not rdr.Read() Then Response.Redirect("Default.aspx")

            If Not IsDBNull(rdr("currentPage")) Then currentPage = rdr("currentPage")
            txtOldCompany.Text = rdr("Name1")
            txtNewCompany.Text = rdr("Name2")
            contractId = rdr("targetId")
         End Using

         analytics.LoadByContractId(contractId)

         ' If we're not in this page, redirect to currentPage!
         If Not String.IsNullOrEmpty(currentPage) Then Response.Redirect(String.Format("transfer/{0}?xferId={1}", currentPage, _transferId))

      Catch ex2 As Threading.ThreadAbortException
         ' Response.Redirect ends the request with this exception, so it is rethrown rather than
         ' logged and turned into an error page.
         Throw
      Catch ex As Exception
         Dim id As Integer = Logic.Error.Log(ex)
         Response.Redirect("/Error.aspx?id=" & id)
      End Try
   End Sub

   Private Sub btnCancel_Click() Handles btnCancel.Click
      Response.Redirect("Default.aspx")
   End Sub

   Private Sub btnStart_Click() Handles btnStart.Click
      Try
         Using cn = New SqlClient.SqlConnection(Database.ConnectionString)
            cn.Open()
            ' Once this is set, reloading this page with the same xferId skips the start screen,
            ' as Page_Load redirects to the saved step.
            Dim cmd = New SqlClient.SqlCommand("UPDATE web_DriverMoveApplication SET currentPage='Default.aspx'
                    WHERE id=@transferId", cn)
            cmd.Parameters.AddWithValue("transferId", _transferId)
            cmd.ExecuteNonQuery()
         End Using
      Catch ex As Exception
         Dim id As Integer = Logic.Error.Log(ex)
         Response.Redirect("/Error.aspx?id=" & id)
      End Try

      ' For example, xferId 42 gives transfer/Default.aspx?xferId=42.
      Response.Redirect("transfer/Default.aspx?xferId=" & _transferId)
   End Sub

End Class
