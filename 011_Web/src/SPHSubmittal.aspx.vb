' Lets an outside responder submit the result of an employment-history check for one driver's
' previous-employer record, picked by the "did" and "pid" request values. Page_Load reads both ids
' on every request; on the first GET it calls _LoadForm, which fills the read-only details or sets
' Complete when a result already exists, and Page_Load then redirects to the completion page.
' btnSave_Click writes the answers in one SQL batch that updates the record only while no result
' is stored, and logs the submission only when that update changed a row.
Imports Logic
Imports System.Data.SqlClient
Public Class SPHSubmittal
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Set from the request on every load; Page_Load runs before btnSave_Click, so the save handler
    ''' sees the ids from the same request's parameters.
    ''' </summary>
    Public Property driverId As Long
    Public Property prevEmpID As Long
    ''' <summary>
    ''' Set only by _LoadForm, so it stays False on postbacks and when no matching row exists.
    ''' </summary>
    Public Property Complete As Boolean = False
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            driverId = Conversion.ToInteger(Request.Params("did"))
            prevEmpID = Conversion.ToInteger(Request.Params("pid"))

            If Not Page.IsPostBack Then
                ' Both ids must be positive; a zero or negative value for either goes to the error
                ' page instead of showing an empty form.
                If driverId > 0 And prevEmpID > 0 Then
                    _LoadForm()
                Else
                    Response.Redirect("/Error.aspx")
                End If
            End If
        Catch tex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim eid As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eid)
        End Try

        ' This check sits outside the Try, so a result that is already recorded sends the user to
        ' the completion page rather than the form.
        If Complete Then
            Response.Redirect("SPHSubmittalComplete.aspx?pid=" & prevEmpID)
        End If
    End Sub

    Private Sub _LoadForm()
        Dim strQuery As String = "
            SELECT 
			Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName, '') + ' ' + ISNULL(driver.Suffix, '') AS DriverName,
			Driver.SSN,
			DriverEmploymentHistory.EmployedFrom,
			DriverEmploymentHistory.EmployedTo
            ,ISNULL(DriverEmploymentHistory.ResultReceived,0) AS ResultReceived

            FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID
            WHERE DriverEmploymentHistory.DriverID=@DriverId AND DriverEmploymentHistory.ID=@ID"

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cm As New SqlCommand(strQuery, cn)
            cm.Parameters.AddWithValue("DriverId", driverId)
            cm.Parameters.AddWithValue("ID", prevEmpID)

            Dim dr As SqlDataReader = cm.ExecuteReader
            If dr.Read Then
                ' ResultReceived is coalesced to 0 in the query, so a NULL counts as not yet
                ' answered and the form is filled.
                If dr("ResultReceived") = False Then
                    txtName.Text = Conversion.ToString(dr("DriverName"))
                    ' Only the last four characters are kept, so a stored value ending in 6789
                    ' shows as XXX-XX-6789.
                    txtSSN.Text = "XXX-XX-" & Right(Conversion.ToString(dr("SSN")), 4)
                    txtEmploymentDates.Text = Conversion.ToString(dr("EmployedFrom")) & " - " & Conversion.ToString(dr("EmployedTo"))
                    Complete = False
                Else
                    Complete = True
                End If
            End If
        End Using
    End Sub


    Private Sub _SaveForm()

    End Sub

    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' The ISNULL(ResultReceived,0)=0 guard makes the answer one-time: a repeat submit
            ' updates no rows, @@ROWCOUNT is 0, and no log row is inserted.
            Dim strQuery As String = "UPDATE DriverEmploymentHistory SET 
                        ResultReceived=1, ResultReceivedDate=GETDATE(), ResultReceivedMethod=@ResultReceivedMethod, ResultDateCorrect=@ResultDateCorrect, ResultDateComment=@ResultDateComment, 
                        ResultDriverCommercialVehicle=@ResultDriverCommercialVehicle, ResultWasSafe=@ResultWasSafe, ResultAccidents=@ResultAccidents, ResultReasonLeaving=@ResultReasonLeaving, ResultPositiveControlledSubstance=@ResultPositiveControlledSubstance, 
                        ResultAlcohol=@ResultAlcohol, ResultRefusedTest=@ResultRefusedTest, ResultRehab=@ResultRehab, ResultViolatePolicy=@ResultViolatePolicy, ResultComments=@ResultComments, ResultName=@ResultName, ResultTitle=@ResultTitle
                        WHERE ID=@ID AND DriverID=@DriverId AND ISNULL(ResultReceived,0)=0;IF @@ROWCOUNT > 0 INSERT INTO DriverEmploymentHistoryWebLinkLog (DriverEmploymentHistoryID,SubmitDate,SubmitBy,SubmitTitle,SubmitIP) VALUES (@ID,GETDATE(),@ResultName,@ResultTitle,@IP);"

            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cm As New SqlCommand(strQuery, cn)
                With cm.Parameters
                    .AddWithValue("ID", prevEmpID)
                    .AddWithValue("DriverId", driverId)
                    ' The receive method is always recorded as "Email" for submissions made
                    ' through this page.
                    .AddWithValue("ResultReceivedMethod", "Email")
                    .AddWithValue("ResultDateCorrect", yn1.Checked)
                    .AddWithValue("ResultDateComment", txtEmploymentDatesCorrected.Text)
                    .AddWithValue("ResultDriverCommercialVehicle", yn2.Checked)
                    .AddWithValue("ResultWasSafe", yn3.Checked)
                    .AddWithValue("ResultAccidents", yn4.Checked)
                    .AddWithValue("ResultReasonLeaving", ddlReasonLeft.SelectedValue)
                    .AddWithValue("ResultPositiveControlledSubstance", yn6.Checked)
                    .AddWithValue("ResultAlcohol", yn7.Checked)
                    .AddWithValue("ResultRefusedTest", yn8.Checked)
                    .AddWithValue("ResultRehab", ddl9.SelectedValue)
                    .AddWithValue("ResultViolatePolicy", yn10.Checked)
                    .AddWithValue("ResultComments", txtComments.Text)
                    .AddWithValue("ResultName", txtByName.Text)
                    .AddWithValue("ResultTitle", txtByTitle.Text)
                    ' The client address is used only in the log insert.
                    .AddWithValue("IP", Request.UserHostAddress)
                End With
                ' The affected-row count is not checked, so a repeat submit still goes on to the
                ' completion page.
                cm.ExecuteNonQuery()

                Response.Redirect("SPHSubmittalComplete.aspx?pid=" & prevEmpID)

            End Using
        Catch tex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim eid As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eid)
        End Try
    End Sub

End Class
