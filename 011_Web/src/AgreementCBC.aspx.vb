' Collects the CBC release details for one driver application: SSN, birth date, gender, license,
' two agreement checkboxes, plus repeatable lists of past addresses and former names. On the first
' request it fills the form and both repeaters from the database, and it takes defaults from the
' main application record when no CBC data exists yet. On every postback Page_Load saves
' everything first: it updates the form columns, deletes and reinserts every address and name row,
' then regenerates the release PDF. The click handlers run after that, so they see freshly saved
' rows and refreshed hidden ids. Every handler logs any exception and redirects to the error page
' with the logged id.
Imports System.Data.SqlClient
Imports ReportingClass
Imports Logic

Public Class AgreementCBC
    Inherits System.Web.UI.Page

    Private Sub Page_Load() Handles Me.Load
        Try

            ' First visit only loads, because on postback the repeaters are recreated from view
            ' state and their posted values must be saved rather than overwritten.
            If Not Page.IsPostBack Then
                _LoadForm()
                _LoadAddressList()
                _LoadNameList()
            Else
                ' Saving happens in Load, before the button click events fire, so the add and
                ' remove handlers work against rows already written with new identity values.
                _SaveForm()
                _SaveAddressList()
                _SaveNameList()
                ' Validate is called explicitly because IsValid cannot be read before validation
                ' has run, and Load happens before the framework's own event-time validation.
                Page.Validate()
                ' Only a valid page unlocks the next step. The PDF is still regenerated below, so
                ' a partially filled release is stored as well.
                If Page.IsValid Then Master.EnableNextPage()
                _SaveDocument()
            End If

        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnAddAddress_Click() Handles btnAddAddress.Click
        Try
            ' Adds a row only when the last row is complete. Otherwise the list is redrawn at its
            ' saved size, which already includes the unfinished row because Page_Load saved every
            ' row. For example, 2 complete rows give minCount 3, which shows one new empty row.
            If _HasEnteredLastAddress() Then
                _LoadAddressList(rptAddresses.Items.Count + 1)
            Else
                _LoadAddressList()
            End If
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnAddName_Click() Handles btnAddName.Click
        Try
            If _HasEnteredLastName() Then
                _LoadNameList(rptFormerNames.Items.Count + 1)
            Else
                _LoadNameList()
            End If
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Protected Sub btnRemoveName_Click(sender As Object, e As EventArgs)
        Try
            Dim button As LinkButton = DirectCast(sender, LinkButton)
            ' The cast requires the LinkButton to sit directly in the repeater item template. Any
            ' wrapping container would make Parent something else and the cast would throw.
            Dim item As RepeaterItem = DirectCast(button.Parent, RepeaterItem)

            ' This id is current because _SaveNameList in Page_Load reinserted every row on this
            ' postback and wrote the new identity back into this field.
            Dim hidNameId As HiddenField = DirectCast(item.FindControl("hidNameId"), HiddenField)

            Using cn As New SqlConnection(Logic.Database.ConnectionString)
                cn.Open()
                ' Filtering on appId as well keeps a posted id from deleting a row that belongs to
                ' another application.
                Dim cm As New SqlCommand("DELETE FROM web_driverApplicationCBCNames WHERE id=@itemId AND appId=@appId", cn)
                cm.Parameters.AddWithValue("itemId", hidNameId.Value)
                cm.Parameters.AddWithValue("appId", Master.app.id)
                cm.ExecuteNonQuery()
            End Using

            _LoadNameList()
            ' The PDF must be rebuilt here because the one produced in Page_Load still contained
            ' the row that was just deleted.
            _SaveDocument()

        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Protected Sub btnRemoveAddress_Click(sender As Object, e As EventArgs)
        Try
            Dim button As LinkButton = DirectCast(sender, LinkButton)
            Dim item As RepeaterItem = DirectCast(button.Parent, RepeaterItem)

            Dim hidAddressId As HiddenField = DirectCast(item.FindControl("hidAddressId"), HiddenField)

            Using cn As New SqlConnection(Logic.Database.ConnectionString)
                cn.Open()
                Dim cm As New SqlCommand("DELETE FROM web_driverApplicationCBCAddresses WHERE id=@itemId AND appId=@appId", cn)
                cm.Parameters.AddWithValue("itemId", hidAddressId.Value)
                cm.Parameters.AddWithValue("appId", Master.app.id)
                cm.ExecuteNonQuery()
            End Using

            _LoadAddressList()
            _SaveDocument()

        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub


    Private Sub _LoadForm()
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            ' Builds the display name as "Last, First Middle, Suffix". ISNULL drops the space or
            ' comma when the middle name or suffix is NULL, because concatenating NULL yields
            ' NULL.
            Dim cm As New SqlCommand("SELECT applicantNameLast + ', ' + applicantNameFirst + ISNULL(' ' + applicantNameMiddle, '') + ISNULL(', ' + applicantNameSuffix, '') AS applicantName,
                    CBCSocial,CBCBirth,CBCGender,CBCLicenseNumber,CBCLicenseState,
                    applicantSocial defSocial, applicantDob defDob, license1Number defLicenceNumber, license1State defLicenseState
                    ,Agreement_CBC1,Agreement_CBC2
                FROM web_DriverApplication WHERE id=@appId", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)

            Dim dr As SqlDataReader = cm.ExecuteReader
            dr.Read()

            txtName.Text = Logic.Conversion.ToString(dr("applicantName"))

            ' A NULL CBCSocial means the CBC section was never saved, so the applicant's own SSN,
            ' birth date and first license are offered instead. Gender and both agreements are
            ' left unset in that case.
            If TypeOf dr("CBCSocial") Is System.DBNull Then
                ' Use default values
                txtSocial.Value = Logic.Conversion.ToString(dr("defSocial"))
                dtBirth.Text = Logic.Conversion.ToDate(dr("defDob")).FormatForHtml5
                txtLicenseNumber.Text = Logic.Conversion.ToString(dr("defLicenceNumber"))
                ddlLicenseState.SelectedValue = Logic.Conversion.ToString(dr("defLicenseState"))
            Else
                txtSocial.Value = Logic.Conversion.ToString(dr("CBCSocial"))
                dtBirth.Text = Logic.Conversion.ToDate(dr("CBCBirth")).FormatForHtml5
                ddlGender.SelectedValue = Logic.Conversion.ToString(dr("CBCGender"))
                txtLicenseNumber.Text = Logic.Conversion.ToString(dr("CBCLicenseNumber"))
                ddlLicenseState.SelectedValue = Logic.Conversion.ToString(dr("CBCLicenseState"))
                ynAgree.Checked = Logic.Conversion.ToNullableBoolean(dr("Agreement_CBC1"))
                ynAgree2.Checked = Logic.Conversion.ToNullableBoolean(dr("Agreement_CBC2"))
            End If
        End Using
    End Sub

    Private Sub _LoadAddressList(Optional minCount As Integer = 1)
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)

            cm.CommandText = "SELECT COUNT(id) FROM web_driverApplicationCBCAddresses WHERE appId=@appId"
            ' Row count is the larger of minCount and the stored row count. With the default of 1,
            ' the list always shows at least one address row, even when nothing has been stored.
            Dim addressCount As Integer = Math.Max(minCount, CInt(cm.ExecuteScalar))
            Dim counts As New List(Of Integer)
            For i As Integer = 1 To addressCount
                counts.Add(i)
            Next
            ' The repeater is bound to the numbers 1..N only to create N empty items. The actual
            ' values are then pushed into each item from the reader below.
            rptAddresses.DataSource = counts
            rptAddresses.DataBind()

            cm.CommandText = "SELECT * FROM web_driverApplicationCBCAddresses
                WHERE appId=@appId ORDER BY ISNULL(dateUntil,'9/9/2999') DESC, id"
            Dim dr As SqlDataReader = cm.ExecuteReader

            For Each item As RepeaterItem In rptAddresses.Items

                Dim hidAddressId As HiddenField = DirectCast(item.FindControl("hidAddressId"), HiddenField)
                Dim txtAddress As TextBox = DirectCast(item.FindControl("txtAddress"), TextBox)
                Dim txtCity As TextBox = DirectCast(item.FindControl("txtCity"), TextBox)
                Dim ddlState As StatePicker = DirectCast(item.FindControl("ddlState"), StatePicker)
                Dim txtZip As TextBox = DirectCast(item.FindControl("txtZip"), TextBox)
                Dim dtUntil As TextBox = DirectCast(item.FindControl("dtUntil"), TextBox)

                ' Rebind fills the state list before SelectedValue is set, since selecting a value
                ' not yet in the list would fail.
                ddlState.Rebind()

                ' Each repeater item consumes one reader row. Extra items created by a larger
                ' minCount find no row and stay blank.
                If dr.Read Then
                    Dim dateUntil As Date? = Logic.Conversion.ToNullableDate(dr("dateUntil"))
                    hidAddressId.Value = CStr(dr("id"))
                    txtAddress.Text = CStr(dr("address"))
                    txtCity.Text = CStr(dr("city"))
                    ddlState.SelectedValue = CStr(dr("state"))
                    txtZip.Text = CStr(dr("zip"))
                    dtUntil.Text = dateUntil.FormatForHtml
                ElseIf rptAddresses.Items.Count = 1 Then
                    dr.Close()
                    cm.CommandText = "SELECT applicantAddress,applicantCity,applicantState,applicantZip 
                        FROM web_driverApplication WHERE id=@appId"
                    dr = cm.ExecuteReader()
                    dr.Read()

                    txtAddress.Text = CStr(dr("applicantAddress"))
                    txtCity.Text = CStr(dr("applicantCity"))
                    ddlState.SelectedValue = CStr(dr("applicantState"))
                    txtZip.Text = CStr(dr("applicantZip"))
                End If
            Next

            ' The first row is the current address, so its "until" date is not required. This
            ' matches the NULL-first ordering above.
            If rptAddresses.Items.Count > 0 Then
                Dim fsItem As RepeaterItem = rptAddresses.Items(0)
                Dim valUntil As RequiredFieldValidator = CType(fsItem.FindControl("valUntil"), RequiredFieldValidator)
                valUntil.Enabled = False
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The default minCount of 0 lets the former-name list be empty, unlike the address list which
    ''' always shows one row.
    ''' </summary>
    Private Sub _LoadNameList(Optional minCount As Integer = 0)
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)

            cm.CommandText = "SELECT COUNT(id) FROM web_driverApplicationCBCNames WHERE appId=@appId"
            Dim count As Integer = Math.Max(minCount, CInt(cm.ExecuteScalar))
            Dim counts As New List(Of Integer)
            For i As Integer = 1 To count
                counts.Add(i)
            Next
            rptFormerNames.DataSource = counts
            rptFormerNames.DataBind()

            cm.CommandText = "SELECT * FROM web_driverApplicationCBCNames
                WHERE appId=@appId ORDER BY dateChanged DESC"
            Dim dr As SqlDataReader = cm.ExecuteReader

            For Each item As RepeaterItem In rptFormerNames.Items

                Dim hidNameId As HiddenField = DirectCast(item.FindControl("hidNameId"), HiddenField)
                Dim txtName As TextBox = DirectCast(item.FindControl("txtName"), TextBox)
                Dim dtName As TextBox = DirectCast(item.FindControl("dtName"), TextBox)

                If dr.Read Then
                    Dim dateChanged As Date? = Logic.Conversion.ToNullableDate(dr("dateChanged"))
                    hidNameId.Value = CStr(dr("id"))
                    txtName.Text = CStr(dr("name"))
                    dtName.Text = dateChanged.FormatForHtml
                End If
            Next
        End Using
    End Sub


    Private Sub _SaveForm()
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            ' Checked is read into nullable Booleans so that an unanswered agreement can be
            ' written as NULL rather than False.
            Dim Agreement_CBC1 As Boolean? = ynAgree.Checked
            Dim Agreement_CBC2 As Boolean? = ynAgree2.Checked

            Dim cmSave As New SqlCommand("UPDATE web_DriverApplication
                SET CBCSocial=@social, CBCBirth=@birth, CBCGender=@gender,
                    CBCLicenseNumber=@licenseNumber, CBCLicenseState=@licenseState,
                    Agreement_CBC1=@Agreement_CBC1, Agreement_CBC2=@Agreement_CBC2
                WHERE id=@appId", cn)
            cmSave.Parameters.AddRange({New SqlParameter("appId", Master.app.id),
                                        New SqlParameter("social", txtSocial.Value),
                                        New SqlParameter("birth", Logic.Conversion.ToDate(dtBirth.Text)),
                                        New SqlParameter("gender", ddlGender.SelectedValue),
                                        New SqlParameter("licenseNumber", txtLicenseNumber.Text),
                                        New SqlParameter("licenseState", ddlLicenseState.SelectedValue),
                                        New SqlParameter("Agreement_CBC1", If(Agreement_CBC1.HasValue, CObj(Agreement_CBC1.Value), DBNull.Value)),
                                        New SqlParameter("Agreement_CBC2", If(Agreement_CBC2.HasValue, CObj(Agreement_CBC2.Value), DBNull.Value))
                                       })
            cmSave.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub _SaveAddressList()
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)

            ' Rows are replaced wholesale rather than updated by id. Every save therefore assigns
            ' new ids, which is why each row's hidden id is rewritten below.
            cm.CommandText = "DELETE FROM web_driverApplicationCBCAddresses WHERE appId=@appId"
            cm.ExecuteNonQuery()

            cm.CommandText = "INSERT INTO web_driverApplicationCBCAddresses (appId, address, city, state, zip, dateUntil)
                VALUES (@appId, @address, @city, @state, @zip, @dateUntil);
                SELECT @@IDENTITY;"
            ' Typed parameters are added once and reused across the loop, with only their values
            ' changing per row. appId stays bound from the earlier AddWithValue.
            cm.Parameters.AddRange({New SqlParameter("address", SqlDbType.VarChar),
                                    New SqlParameter("city", SqlDbType.VarChar),
                                    New SqlParameter("state", SqlDbType.VarChar),
                                    New SqlParameter("zip", SqlDbType.VarChar),
                                    New SqlParameter("dateUntil", SqlDbType.Date)})

            ' Every repeater item is inserted, including rows left blank, so an empty row added by
            ' the Add button is still persisted.
            For Each item As RepeaterItem In rptAddresses.Items

                Dim hidAddressId As HiddenField = DirectCast(item.FindControl("hidAddressId"), HiddenField)
                Dim txtAddress As TextBox = DirectCast(item.FindControl("txtAddress"), TextBox)
                Dim txtCity As TextBox = DirectCast(item.FindControl("txtCity"), TextBox)
                Dim ddlState As StatePicker = DirectCast(item.FindControl("ddlState"), StatePicker)
                Dim txtZip As TextBox = DirectCast(item.FindControl("txtZip"), TextBox)
                Dim dtUntil As TextBox = DirectCast(item.FindControl("dtUntil"), TextBox)

                Dim dateUntil As Date? = Logic.Conversion.ToNullableDate(dtUntil.Text)

                cm.Parameters("address").Value = txtAddress.Text
                cm.Parameters("city").Value = txtCity.Text
                cm.Parameters("state").Value = ddlState.SelectedValue
                cm.Parameters("zip").Value = txtZip.Text
                ' A blank or unparseable date becomes NULL. This is also what makes the first,
                ' current address sort first on the next load.
                cm.Parameters("dateUntil").Value = If(dateUntil.HasValue, CObj(dateUntil.Value), DBNull.Value)

                ' SELECT @@IDENTITY returns the new row id, which is stored in the hidden field so
                ' a Remove click later in this postback can delete it.
                hidAddressId.Value = CStr(cm.ExecuteScalar)
            Next

        End Using
    End Sub

    Private Sub _SaveNameList()
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("appId", Master.app.id)

            ' Same delete-then-reinsert scheme as the address list, so every former name gets a
            ' new id on each postback.
            cm.CommandText = "DELETE FROM web_driverApplicationCBCNames WHERE appId=@appId"
            cm.ExecuteNonQuery()

            cm.CommandText = "INSERT INTO web_driverApplicationCBCNames (appId, name, dateChanged)
                VALUES (@appId, @name, @dateChanged);
                SELECT @@IDENTITY;"
            cm.Parameters.AddRange({New SqlParameter("name", SqlDbType.VarChar),
                                    New SqlParameter("dateChanged", SqlDbType.Date)})

            For Each item As RepeaterItem In rptFormerNames.Items

                Dim hidNameId As HiddenField = DirectCast(item.FindControl("hidNameId"), HiddenField)
                Dim txtName As TextBox = DirectCast(item.FindControl("txtName"), TextBox)
                Dim dtName As TextBox = DirectCast(item.FindControl("dtName"), TextBox)

                Dim dateChanged As Date? = Logic.Conversion.ToNullableDate(dtName.Text)

                cm.Parameters("name").Value = txtName.Text
                cm.Parameters("dateChanged").Value = If(dateChanged.HasValue, CObj(dateChanged.Value), DBNull.Value)

                hidNameId.Value = CStr(cm.ExecuteScalar)
            Next

        End Using
    End Sub


    Private Sub _SaveDocument()
        '* Create Dataset
        Dim DS As New dsCBCRelease
        ' Constraints are turned off so that filling the three tables separately cannot fail on
        ' dataset-level key or relation checks.
        DS.EnforceConstraints = False

        '* Fill dataset
        Dim TA1 As New dsCBCReleaseTableAdapters.ApplicationTableAdapter
        TA1.Connection.ConnectionString = Logic.Database.ConnectionString
        ' All three adapters are filtered by the same application id, so the report sees only this
        ' application's record, addresses and names.
        TA1.Fill(DS.Application, Master.app.id)

        Dim TA2 As New dsCBCReleaseTableAdapters.web_driverApplicationCBCAddressesTableAdapter
        TA2.Connection.ConnectionString = Logic.Database.ConnectionString
        TA2.Fill(DS.web_driverApplicationCBCAddresses, Master.app.id)

        Dim TA3 As New dsCBCReleaseTableAdapters.web_DriverApplicationCBCNamesTableAdapter
        TA3.Connection.ConnectionString = Logic.Database.ConnectionString
        TA3.Fill(DS.web_DriverApplicationCBCNames, Master.app.id)

        '* Create Report Class
        Dim docTmp As Byte()
        Using rpt As New ReportingClass.crptAppCBCRelease
            rpt.SetDataSource(DS)

            '* Save temp release
            docTmp = ReportingClass.Reporting.StreamToByteArray(rpt)
        End Using

        '* Insert to database
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            ' Acts as an upsert keyed on appId plus pageFileName. The UPDATE runs first, and only
            ' if it touched no rows is a new PDF row inserted, so each page keeps one stored
            ' document per application.
            Dim cm As New SqlCommand("UPDATE web_DriverApplicationPdf SET pageTitle=@pageTitle,pdfData=@pdfData,pdfDataSize=@pdfDataSize
                WHERE appId=@appId AND pageFileName=@pageFileName;
                IF @@ROWCOUNT = 0 BEGIN
                    INSERT INTO web_DriverApplicationPdf (appId,pageTitle,pageFileName,pdfData,pdfDataSize)
                    VALUES (@appId,@pageTitle,@pageFileName,@pdfData,@pdfDataSize);
                END", cn)

            cm.Parameters.AddRange({New SqlParameter("appId", Master.app.id),
                                    New SqlParameter("pageTitle", Master.CurrentTitle),
                                    New SqlParameter("pageFileName", Master.CurrentPage),
                                    New SqlParameter("pdfData", docTmp),
                                    New SqlParameter("pdfDataSize", docTmp.Length)})
            cm.ExecuteNonQuery()
        End Using
    End Sub


    Private Function _HasEnteredLastAddress() As Boolean

        Dim count As Integer = rptAddresses.Items.Count
        ' An empty list counts as complete, so the Add button can always create the first row.
        If count = 0 Then Return True

        Dim item As RepeaterItem = rptAddresses.Items(count - 1)
        Dim txtDateUntil As TextBox = DirectCast(item.FindControl("dtUntil"), TextBox)
        Dim txtAddress As TextBox = DirectCast(item.FindControl("txtAddress"), TextBox)

        ' With one row (the current address, which has no required end date) an address line is
        ' enough. With more rows, the last past address must carry a parseable "until" date before
        ' another can be added.
        If count = 1 Then
            ' Must have entered an address at present, so we can add more
            Return Not String.IsNullOrWhiteSpace(txtAddress.Text)
        Else
            Return IsDate(txtDateUntil.Text)
        End If

    End Function

    Private Function _HasEnteredLastName() As Boolean

        Dim count As Integer = rptFormerNames.Items.Count
        If count = 0 Then Return True

        Dim item As RepeaterItem = rptFormerNames.Items(count - 1)
        Dim txtDateChanged As TextBox = DirectCast(item.FindControl("dtName"), TextBox)

        ' A former name counts as entered only once its change date parses. The name text itself
        ' is not checked.
        Return IsDate(txtDateChanged.Text)

    End Function

End Class
