' Runs the criminal background check release page of a driver application, which stores identity
' fields, an address history and former names in the database and renders them into a PDF. The
' first request loads the form, both repeaters and the default signature images. Each postback
' first saves the form, then replaces both lists from the repeater rows, validates, and
' regenerates the PDF. Button handlers run after that save, so they see rows whose ids were just
' rewritten into the hidden fields. The page must rebind a repeater after any change to its rows,
' and every save rebuilds the stored PDF from the database.
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports Logic
Imports ReportingClass
Imports CrystalDecisions.CrystalReports.Engine

Public Class CBCRelease
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' On postback, saving happens before validation and runs whether or not the page is valid.
    ''' Validity only decides whether the next page is enabled. The PDF is regenerated on every
    ''' postback, from data that may be incomplete.
    ''' </summary>
    Private Sub Page_Load() Handles Me.Load
        Try
            If Not Page.IsPostBack Then
                _LoadForm()
                _LoadAddressList()
                _LoadNameList()
                sigConsent.DefaultSigUrl = "/_assets/DefaultAppSig.aspx?appId=" & Master.app.id
                sigBackground.DefaultSigUrl = "/_assets/DefaultAppSig.aspx?appId=" & Master.app.id
            Else
                ' The save order matters: both list saves delete and reinsert their rows and write
                ' the new ids back into the hidden fields. A click handler that runs later in the
                ' same request relies on those fresh ids and counts.
                _SaveForm()
                _SaveAddressList()
                _SaveNameList()
                Page.Validate()
                If Page.IsValid Then Master.EnableNextPage()
                _SaveDocument()
            End If
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one blank address row only when the last row is complete. The rows were already saved
    ''' in Page_Load, so the stored count equals the current row count. For example, with 2 rows and
    ''' a date in the last one, it rebinds with 3 rows. Otherwise, passing 1 rebinds with the same 2
    ''' rows and adds nothing.
    ''' </summary>
    Private Sub btnAddAddress_Click() Handles btnAddAddress.Click
        Try
            If _HasEnteredLastAddress() Then
                _LoadAddressList(rptAddresses.Items.Count + 1)
            Else
                _LoadAddressList(1)
            End If
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the address button, but with the name list's default minimum of 0. With no former
    ''' names yet, _HasEnteredLastName returns True, so the first click shows 1 row.
    ''' </summary>
    Private Sub btnAddName_Click() Handles btnAddName.Click
        Try
            If _HasEnteredLastName() Then
                _LoadNameList(rptFormerNames.Items.Count + 1)
            Else
                _LoadNameList()
            End If
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    ''' <summary>
    ''' The LinkButton's direct parent must be the RepeaterItem, or the cast throws. The id comes
    ''' from a hidden field refreshed by _SaveNameList earlier in this request. The appId filter
    ''' stops the delete from touching another application's rows.
    ''' </summary>
    Protected Sub btnRemoveName_Click(sender As Object, e As EventArgs)
        Try
            Dim btn = DirectCast(sender, LinkButton)
            Dim rptItem = DirectCast(btn.Parent, RepeaterItem)
            Dim hidNameId = DirectCast(rptItem.FindControl("hidNameId"), HiddenField)

            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmdDeleteName As New SqlCommand("DELETE FROM web_driverApplicationCBCNames WHERE id=@itemId AND appId=@appId", cn)
                cmdDeleteName.Parameters.AddWithValue("itemId", hidNameId.Value)
                cmdDeleteName.Parameters.AddWithValue("appId", Master.app.id)
                cmdDeleteName.ExecuteNonQuery()
            End Using

            ' The repeater is rebound from the database so the removed row disappears. The PDF is
            ' rebuilt because Page_Load generated it before this delete.
            _LoadNameList()
            _SaveDocument()
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnRemoveName_Click for address rows. The reload then applies the address rules
    ''' again, such as pre-filling the home address and keeping at least one row.
    ''' </summary>
    Protected Sub btnRemoveAddress_Click(sender As Object, e As EventArgs)
        Try
            Dim btn = DirectCast(sender, LinkButton)
            Dim rptItem = DirectCast(btn.Parent, RepeaterItem)
            Dim hidAddressId = DirectCast(rptItem.FindControl("hidAddressId"), HiddenField)

            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmdDeleteAddress As New SqlCommand("DELETE FROM web_driverApplicationCBCAddresses WHERE id=@itemId AND appId=@appId", cn)
                cmdDeleteAddress.Parameters.AddWithValue("itemId", hidAddressId.Value)
                cmdDeleteAddress.Parameters.AddWithValue("appId", Master.app.id)
                cmdDeleteAddress.ExecuteNonQuery()
            End Using

            _LoadAddressList()
            _SaveDocument()
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    Private Sub _LoadForm()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' In SQL, concatenating with NULL yields NULL, so the ISNULL wrappers drop a missing
            ' middle name or suffix together with its separator. For example, Doe, Jane, middle
            ' NULL and suffix Jr become "Doe, Jane, Jr". The def* columns supply values from
            ' earlier application pages.
            Dim cm As New SqlCommand("SELECT applicantNameLast + ', ' + applicantNameFirst + ISNULL(' ' + applicantNameMiddle, '') + ISNULL(', ' + applicantNameSuffix, '') AS applicantName,
                    CBCSocial,CBCBirth,CBCGender,CBCLicenseNumber,CBCLicenseState,CBCSigConsentId,CBCSigBackgroundId,
                    applicantSocial defSocial, applicantDob defDob, license1Number defLicenceNumber, license1State defLicenseState
                FROM web_DriverApplication WHERE id=@appId", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)
            Dim dr = cm.ExecuteReader()
            ' The result of Read is not checked, so the code assumes the application row exists.
            ' The reader is closed only when the Using block disposes the connection.
            dr.Read()
            txtName.Text = Conversion.ToString(dr("applicantName"))

            ' A NULL CBCSocial is taken to mean this page was never saved, so the fields are
            ' pre-filled from the application. In that branch, gender and both signatures are left
            ' at their control defaults.
            If TypeOf dr("CBCSocial") Is DBNull Then
                txtSocial.Value = Conversion.ToString(dr("defSocial"))
                dtBirth.Text = Conversion.ToDate(dr("defDob")).FormatForHtml5()
                txtLicenseNumber.Text = Conversion.ToString(dr("defLicenceNumber"))
                ddlLicenseState.SelectedValue = Conversion.ToString(dr("defLicenseState"))
            Else
                txtSocial.Value = Conversion.ToString(dr("CBCSocial"))
                dtBirth.Text = Conversion.ToDate(dr("CBCBirth")).FormatForHtml5()
                ddlGender.SelectedValue = Conversion.ToString(dr("CBCGender"))
                txtLicenseNumber.Text = Conversion.ToString(dr("CBCLicenseNumber"))
                ddlLicenseState.SelectedValue = Conversion.ToString(dr("CBCLicenseState"))
                sigConsent.SignatureId = Conversion.ToNullableInteger(dr("CBCSigConsentId"))
                sigBackground.SignatureId = Conversion.ToNullableInteger(dr("CBCSigBackgroundId"))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' minCount is the smallest number of rows to render. The repeater is bound to the integers
    ''' 1..max(minCount, stored count) just to produce that many items. The items are then filled in
    ''' order from the database.
    ''' </summary>
    Private Sub _LoadAddressList(Optional minCount As Integer = 1)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)
            cm.CommandText = "SELECT COUNT(id) FROM web_driverApplicationCBCAddresses WHERE appId=@appId"
            Dim existingCount As Integer = CInt(cm.ExecuteScalar())
            ' For example, minCount 3 with 2 stored rows gives 3 items: two filled from the reader
            ' and a blank third.
            Dim maxCount = Math.Max(minCount, existingCount)
            Dim list = New List(Of Integer)
            For count = 1 To maxCount
                list.Add(count)
            Next
            rptAddresses.DataSource = list
            rptAddresses.DataBind()

            ' NULL dateUntil sorts as a far-future date, so an open-ended current address comes
            ' first and earlier addresses follow, newest first. id breaks ties.
            cm.CommandText = "SELECT * FROM web_driverApplicationCBCAddresses
                WHERE appId=@appId ORDER BY ISNULL(dateUntil,'9/9/2999') DESC, id"
            Dim dr = cm.ExecuteReader()

            For Each rptItem As RepeaterItem In rptAddresses.Items
                Dim hidAddressId = DirectCast(rptItem.FindControl("hidAddressId"), HiddenField)
                Dim txtAddress = DirectCast(rptItem.FindControl("txtAddress"), TextBox)
                Dim txtCity = DirectCast(rptItem.FindControl("txtCity"), TextBox)
                Dim ddlState = DirectCast(rptItem.FindControl("ddlState"), StatePicker)
                Dim txtZip = DirectCast(rptItem.FindControl("txtZip"), TextBox)
                Dim dtUntil = DirectCast(rptItem.FindControl("dtUntil"), TextBox)
                ' The state list is rebound before SelectedValue is set, so the stored state can
                ' be matched against its items.
                ddlState.Rebind()
                If dr.Read() Then
                    Dim dateUntil = Conversion.ToNullableDate(dr("dateUntil"))
                    hidAddressId.Value = dr("id")
                    txtAddress.Text = dr("address")
                    txtCity.Text = dr("city")
                    ddlState.SelectedValue = dr("state")
                    txtZip.Text = dr("zip")
                    dtUntil.Text = dateUntil.FormatForHtml()
                Else
                    ' The home address from the application fills the row only when there are no
                    ' stored rows and the list has a single row. The first reader must be closed
                    ' because a connection here runs one open reader at a time.
                    If rptAddresses.Items.Count = 1 Then
                        dr.Close()
                        cm.CommandText = "SELECT applicantAddress,applicantCity,applicantState,applicantZip 
                        FROM web_driverApplication WHERE id=@appId"
                        dr = cm.ExecuteReader()
                        dr.Read()
                        txtAddress.Text = Conversion.ToString(dr("applicantAddress"))
                        txtCity.Text = Conversion.ToString(dr("applicantCity"))
                        ddlState.SelectedValue = Conversion.ToString(dr("applicantState"))
                        txtZip.Text = Conversion.ToString(dr("applicantZip"))
                    End If
                End If
            Next

            ' The first row is the current address, so it needs no "until" date. Only that row's
            ' required validator is turned off.
            If rptAddresses.Items.Count > 0 Then
                Dim rptItem = rptAddresses.Items(0)
                Dim valUntil = DirectCast(rptItem.FindControl("valUntil"), RequiredFieldValidator)
                valUntil.Enabled = False
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The default minimum of 0 means an applicant with no former names sees no rows until Add is
    ''' clicked. Rows are filled newest change date first. Extra items beyond the stored rows stay
    ''' blank.
    ''' </summary>
    Private Sub _LoadNameList(Optional minCount As Integer = 0)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)
            cm.CommandText = "SELECT COUNT(id) FROM web_driverApplicationCBCNames WHERE appId=@appId"
            Dim existingCount As Integer = CInt(cm.ExecuteScalar())
            Dim maxCount = Math.Max(minCount, existingCount)
            Dim list = New List(Of Integer)
            For count = 1 To maxCount
                list.Add(count)
            Next
            rptFormerNames.DataSource = list
            rptFormerNames.DataBind()

            cm.CommandText = "SELECT * FROM web_driverApplicationCBCNames
                WHERE appId=@appId ORDER BY dateChanged DESC"
            Dim dr = cm.ExecuteReader()

            For Each rptItem As RepeaterItem In rptFormerNames.Items
                Dim hidNameId = DirectCast(rptItem.FindControl("hidNameId"), HiddenField)
                Dim txtName = DirectCast(rptItem.FindControl("txtName"), TextBox)
                Dim dtName = DirectCast(rptItem.FindControl("dtName"), TextBox)
                If dr.Read() Then
                    Dim dateName = Conversion.ToNullableDate(dr("dateChanged"))
                    hidNameId.Value = dr("id")
                    txtName.Text = dr("name")
                    dtName.Text = dateName.FormatForHtml()
                End If
            Next
        End Using
    End Sub

    Private Sub _SaveForm()
        ' If() with an Integer and DBNull yields Object, so a missing signature is stored as SQL
        ' NULL rather than 0.
        Dim sigConsentId = If(sigConsent.SignatureId.HasValue, sigConsent.SignatureId.Value, DBNull.Value)
        Dim sigBackgroundId = If(sigBackground.SignatureId.HasValue, sigBackground.SignatureId.Value, DBNull.Value)

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cm As New SqlCommand("UPDATE web_DriverApplication
                SET CBCSocial=@social, CBCBirth=@birth, CBCGender=@gender,
                    CBCLicenseNumber=@licenseNumber, CBCLicenseState=@licenseState,
                    CBCSigConsentId=@sigConsentId, CBCSigBackgroundId=@sigBackgroundId
                WHERE id=@appId", cn)

            With cm.Parameters
                ' Every field is written on each postback, including blank ones. A non-NULL
                ' CBCSocial afterwards makes _LoadForm prefer these values over the application
                ' defaults.
                .AddRange({
                    New SqlParameter("appId", Master.app.id),
                    New SqlParameter("social", txtSocial.Value),
                    New SqlParameter("birth", Conversion.ToDate(dtBirth.Text)),
                    New SqlParameter("gender", ddlGender.SelectedValue),
                    New SqlParameter("licenseNumber", txtLicenseNumber.Text),
                    New SqlParameter("licenseState", ddlLicenseState.SelectedValue),
                    New SqlParameter("sigConsentId", sigConsentId),
                    New SqlParameter("sigBackgroundId", sigBackgroundId)
                })
            End With
            cm.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the whole address list with the current repeater rows. It deletes every row for the
    ''' application, then inserts one row per repeater item, blank items included. Because of this,
    ''' the stored count always matches the rendered count after a save.
    ''' </summary>
    Private Sub _SaveAddressList()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)

            ' Delete existing addresses
            cm.Parameters.AddWithValue("appId", Master.app.id)
            cm.CommandText = "DELETE FROM web_driverApplicationCBCAddresses WHERE appId=@appId"
            cm.ExecuteNonQuery()

            ' Insert any current addresses
            cm.CommandText = "INSERT INTO web_driverApplicationCBCAddresses (appId, address, city, state, zip, dateUntil)
                VALUES (@appId, @address, @city, @state, @zip, @dateUntil);
                SELECT @@IDENTITY;"

            ' The typed parameters are created once and reused, and only their values change on
            ' each pass of the loop. The appId value is shared with the earlier delete.
            cm.Parameters.AddRange({
                New SqlParameter("address", SqlDbType.VarChar),
                New SqlParameter("city", SqlDbType.VarChar),
                New SqlParameter("state", SqlDbType.VarChar),
                New SqlParameter("zip", SqlDbType.VarChar),
                New SqlParameter("dateUntil", SqlDbType.Date)
            })

            For Each rptItem As RepeaterItem In rptAddresses.Items
                Dim hidAddressId = DirectCast(rptItem.FindControl("hidAddressId"), HiddenField)
                Dim txtAddress = DirectCast(rptItem.FindControl("txtAddress"), TextBox)
                Dim txtCity = DirectCast(rptItem.FindControl("txtCity"), TextBox)
                Dim ddlState = DirectCast(rptItem.FindControl("ddlState"), StatePicker)
                Dim txtZip = DirectCast(rptItem.FindControl("txtZip"), TextBox)
                Dim dtUntil = DirectCast(rptItem.FindControl("dtUntil"), TextBox)
                Dim dateUntil = Conversion.ToNullableDate(dtUntil.Text)

                cm.Parameters("address").Value = txtAddress.Text
                cm.Parameters("city").Value = txtCity.Text
                cm.Parameters("state").Value = ddlState.SelectedValue
                cm.Parameters("zip").Value = txtZip.Text
                ' An empty or unparseable date becomes SQL NULL. On reload it then sorts as the
                ' current address.
                cm.Parameters("dateUntil").Value = If(dateUntil.HasValue, dateUntil.Value, DBNull.Value)

                ' The new identity is written back into the hidden field. The remove handler in
                ' the same request then deletes the row that was just inserted, not an id that the
                ' delete above made stale.
                hidAddressId.Value = cm.ExecuteScalar()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Uses the same delete-then-reinsert scheme as _SaveAddressList, applied to former names. Each
    ''' row's new id goes back into its hidden field for btnRemoveName_Click.
    ''' </summary>
    Private Sub _SaveNameList()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)

            ' Delete existing names
            cm.Parameters.AddWithValue("appId", Master.app.id)
            cm.CommandText = "DELETE FROM web_driverApplicationCBCNames WHERE appId=@appId"
            cm.ExecuteNonQuery()

            ' Insert any current names
            cm.CommandText = "INSERT INTO web_driverApplicationCBCNames (appId, name, dateChanged)
                VALUES (@appId, @name, @dateChanged);
                SELECT @@IDENTITY;"

            cm.Parameters.AddRange({
                New SqlParameter("name", SqlDbType.VarChar),
                New SqlParameter("dateChanged", SqlDbType.Date)
            })

            For Each rptItem As RepeaterItem In rptFormerNames.Items
                Dim hidNameId = DirectCast(rptItem.FindControl("hidNameId"), HiddenField)
                Dim txtName = DirectCast(rptItem.FindControl("txtName"), TextBox)
                Dim dtName = DirectCast(rptItem.FindControl("dtName"), TextBox)
                Dim dateName = Conversion.ToNullableDate(dtName.Text)

                cm.Parameters("name").Value = txtName.Text
                cm.Parameters("dateChanged").Value = If(dateName.HasValue, dateName.Value, DBNull.Value)
                hidNameId.Value = cm.ExecuteScalar()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Builds the PDF for this page from the database, not from the controls. It must run after the
    ''' saves, or the PDF would show the previous state. The three adapters fill a typed dataset,
    ''' and the dataset feeds the report.
    ''' </summary>
    Private Sub _SaveDocument()
        Dim ds As New dsCBCRelease
        ' Constraints are turned off so that partly filled related tables can load into the typed
        ' dataset without constraint exceptions.
        ds.EnforceConstraints = False

        Dim adpApplication As New dsCBCReleaseTableAdapters.ApplicationTableAdapter
        adpApplication.Connection.ConnectionString = Database.ConnectionString
        adpApplication.Fill(ds.Application, Master.app.id)
        adpApplication = Nothing

        Dim adpAddresses As New dsCBCReleaseTableAdapters.web_driverApplicationCBCAddressesTableAdapter
        adpAddresses.Connection.ConnectionString = Database.ConnectionString
        adpAddresses.Fill(ds.web_driverApplicationCBCAddresses, Master.app.id)
        adpAddresses = Nothing

        Dim adpNames As New dsCBCReleaseTableAdapters.web_DriverApplicationCBCNamesTableAdapter
        adpNames.Connection.ConnectionString = Database.ConnectionString
        adpNames.Fill(ds.web_DriverApplicationCBCNames, Master.app.id)
        adpNames = Nothing

        Dim rpt As New crptAppCBCRelease
        Try
        rpt.SetDataSource(ds)

        ' A missing signature passes 0 through GetValueOrDefault. The report object and formula
        ' field names must match those defined in the report.
        Reporting.SetPictureToSignature(CType(rpt.ReportDefinition.ReportObjects("picSigConsent"), PictureObject),
                 rpt.DataDefinition.FormulaFields("pathSigConsent"), sigConsent.SignatureId.GetValueOrDefault(), 5600)
        Reporting.SetPictureToSignature(CType(rpt.ReportDefinition.ReportObjects("picSigBackground"), PictureObject),
                 rpt.DataDefinition.FormulaFields("pathSigBackground"), sigBackground.SignatureId.GetValueOrDefault(), 5600)

        Dim bytes = Reporting.StreamToByteArray(rpt)

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' This is an upsert keyed by application and page file name. When the UPDATE matches
            ' no row, @@ROWCOUNT is 0 and the INSERT runs, so each page keeps one PDF per
            ' application.
            Dim cmSave As New SqlClient.SqlCommand("UPDATE web_DriverApplicationPdf SET pageTitle=@pageTitle,pdfData=@pdfData,pdfDataSize=@pdfDataSize
                WHERE appId=@appId AND pageFileName=@pageFileName;
                IF @@ROWCOUNT = 0 BEGIN
                    INSERT INTO web_DriverApplicationPdf (appId,pageTitle,pageFileName,pdfData,pdfDataSize)
                    VALUES (@appId,@pageTitle,@pageFileName,@pdfData,@pdfDataSize);
                END", cn)
            cmSave.Parameters.AddRange({
                 New SqlClient.SqlParameter("appId", Master.app.id),
                 New SqlClient.SqlParameter("pageTitle", Master.CurrentTitle),
                 New SqlClient.SqlParameter("pageFileName", Master.CurrentPage),
                 New SqlClient.SqlParameter("pdfData", bytes),
                 New SqlClient.SqlParameter("pdfDataSize", bytes.Length)
             })
            cmSave.ExecuteNonQuery()
        End Using
        Finally
            ' The report engine holds resources, so it is closed and disposed even when rendering
            ' or saving throws.
            rpt.Close()
            rpt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' An empty list counts as complete, so the add button can always create the first row. With
    ''' one row, a non-blank street is enough, because the current address needs no date. With two
    ''' or more rows, only a parseable "until" date in the last row is checked.
    ''' </summary>
    Private Function _HasEnteredLastAddress() As Boolean
        Dim items = rptAddresses.Items()
        Dim count = items.Count
        If count = 0 Then Return True

        Dim li = items(count - 1)
        Dim dtUntil = DirectCast(li.FindControl("dtUntil"), TextBox)
        Dim txtAddress = DirectCast(li.FindControl("txtAddress"), TextBox)

        ' Only one address row, so only check its address field
        If count = 1 Then
            Return Not String.IsNullOrWhiteSpace(txtAddress.Text)
        End If

        ' Multiple address rows, so only check the last row's date field
        Return IsDate(dtUntil.Text)
    End Function

    ''' <summary>
    ''' A former-name row counts as complete once its change date parses as a date. The name text
    ''' itself is not checked. An empty list counts as complete, so the first Add click always adds
    ''' a row.
    ''' </summary>
    Private Function _HasEnteredLastName() As Boolean
        Dim items = rptFormerNames.Items()
        Dim count = items.Count
        If count = 0 Then Return True

        Dim li = items(count - 1)
        Dim dtName = DirectCast(li.FindControl("dtName"), TextBox)

        Return IsDate(dtName.Text)
    End Function
End Class
