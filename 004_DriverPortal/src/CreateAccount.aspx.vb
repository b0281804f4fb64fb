''' <summary>
''' Driver sign-up page. On load it sends drivers who are already signed in to the home page, and it
''' shows the license fields only when a client id came in the request. On submit it checks the
''' required fields, then creates a DriverAccount, sets its password and stores its id in session.
''' Two known creation failures show their own panels; any other error is logged and the user is
''' sent to the error page.
''' </summary>
Public Class CreateAccount
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' This is read from the clientId parameter on every load, including postbacks, so
    ''' btnCreate_Click sees the same value. Zero skips the license check.
    ''' </summary>
    Dim contractID As Integer = 0

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            contractID = Logic.Conversion.ToInteger(Request.Params("clientId"))

            Dim iDriverID As Integer
            iDriverID = SessionVars.DriverId(Session)

            If iDriverID > 0 Then
                'Already Logged in
                Response.Redirect("../Default.aspx")
                Exit Sub

            End If

            If Me.Page.IsPostBack = False Then


                ' An Integer compared with Nothing is compared with 0, so any nonzero id shows the
                ' license fields.
                If contractID <> Nothing Then

                    phLicense.Visible = True


                Else
                    phLicense.Visible = False

                End If

            End If

        Catch ex As System.Threading.ThreadAbortException
            'Fine
        Catch ex As Exception
            Dim iErrorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & iErrorId)
        End Try


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Default.aspx")
    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click

        If Me.Page.IsValid = False Then
            Exit Sub
        End If

        ' The validator already check this, but we want to be sure since they are required to create an account.
        If String.IsNullOrWhiteSpace(txtEmail.Text) Or String.IsNullOrWhiteSpace(txtPassword.Text) Or String.IsNullOrWhiteSpace(txtNameFirst.Text) Or String.IsNullOrWhiteSpace(txtNameLast.Text) Or String.IsNullOrWhiteSpace(txtPhone.Text) Then
            phIncomplete.Visible = True
            Exit Sub
        End If

        ' License number and state are required only for a client id above zero. If either is
        ' blank, the invalid-license panel shows.
        If contractID > 0 And (txtLicenseNumber.Text = "" Or ddlLicenseState.SelectedValue = "") Then
            phDriverLicenseNotValid.Visible = True
            Exit Sub

        End If

        Try
            Dim oDriverAccount As New Logic.DriverAccount()
            With oDriverAccount

                .email = txtEmail.Text
                .phone = txtPhone.Text
                .nameFirst = txtNameFirst.Text
                .nameMiddle = txtNameMiddle.Text
                .nameLast = txtNameLast.Text
                .nameSuffix = txtNameSuffix.Text
                .namePreferredFirst = txtNamePreferredFirst.Text
                If contractID > 0 Then
                    .LicenseForVerification = txtLicenseNumber.Text
                    .LicenseStateForVerification = ddlLicenseState.SelectedValue
                    .ContractIDForVerification = contractID
                End If

            End With

            ' Create runs before ChangePassword so the password is set on an account that exists.
            ' The id is stored only after both succeed.
            oDriverAccount.Create()

            oDriverAccount.ChangePassword(txtPassword.Text)

            ' set session variables

            SessionVars.DriverId(Session) = oDriverAccount.id
            ' Redirect ends the response by throwing ThreadAbortException. The first Catch
            ' swallows it so it is not logged as an error.
            Response.Redirect("CreateAccount_Success.aspx")

        Catch ex As System.Threading.ThreadAbortException
            'Fine
        Catch ex As InvalidOperationException
            ' Known failures are told apart by their exact message text. Any other wording falls
            ' through to logging and the error page.
            If ex.Message = "The user already exists." Then
                phUserExists.Visible = True
                Exit Sub
            End If

            If ex.Message = "License Number and/or State not found." Then
                phDriverLicenseNotValid.Visible = True
                Exit Sub
            End If

            ' Must be some other error
            Dim iErrorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & iErrorId)

        Catch ex As Exception
            Dim iErrorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & iErrorId)
        End Try


    End Sub
End Class
