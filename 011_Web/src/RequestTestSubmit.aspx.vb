Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports ReportingClass
Imports Logic


Public Class RequestTestSubmit
    Inherits Page

    Public Property contractId() As Integer
    Public Property RequestID As Integer

    Dim i3PostScheduleURL As String = My.Settings.obviVio_LiveSchedPostURL
    Dim i3PostSiteURL As String = My.Settings.obviVio_LiveSitesPostURL
    Dim i3UserName As String = My.Settings.obviVio_LiveUserId
    Dim i3UserPW As String = My.Settings.obviVio_LivePassword


    Public Property DrugTest10PanelOption As Boolean = False

    Protected Sub Page_Load() Handles Me.Load
        Try
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            RequestID = Logic.Conversion.ToInteger(Request.Params("id"))
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Request Drug Test") Then
                Throw New HttpException(403, "Forbidden")
            End If

            Master.SetParentPage("DrugAlcoholTests.aspx?cid=" & contractId)

            If Not Page.IsPostBack Then
                ddlReason.Items.AddRange(New ListItem() {
                    New ListItem()
                }.Concat(DrugAlcoholTestType.ListDrug().Select(Function(reason) New ListItem(reason.Value, CStr(reason.Key)))).ToArray())

                If (RequestID > 0) Then

                    FillData(CStr(RequestID))
                Else
                    Throw New HttpException(403, "Forbidden")
                End If

            End If
        Catch ex1 As Exception
            Dim id As Integer = Logic.Error.Log(ex1)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub FillData(ID As String)
        Using DB As New SqlConnection(Database.ConnectionString)
            DB.Open()
            Dim cmd As New SqlCommand("SELECT * FROM DrugAlcoholTestRequest WHERE ID=@ID AND ContractID=@ContractID", DB)
            cmd.Parameters.AddWithValue("ID", ID)
            cmd.Parameters.AddWithValue("ContractID", contractId)

            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read() Then
                ddlTestTypeDrug.SelectedValue = CStr(reader("DrugTestType"))
                ddlReason.SelectedValue = CStr(reader("TestReason"))
                ddlFederalAgency.SelectedValue = CStr(reader("FederalAgency"))
                ddlObservedCollectionRequired.SelectedValue = CStr(reader("Observed"))

                txtNameFirst.Text = CStr(reader("DriverFName"))
                txtNameMiddle.Text = CStr(reader("DriverMName"))
                txtNameLast.Text = CStr(reader("DriverLName"))
                txtDLNumber.Text = CStr(reader("DriverDLNumber"))
                ddlDLState.SelectedValue = CStr(reader("DriverDLState"))

                Dim DOB As Date = CDate(reader("DriverDOB"))
                txtDateBirth.Text = DOB.FormatForHtml5()
                txtPhone.Text = CStr(reader("DriverPhone1"))
                txtPhone2.Text = CStr(reader("DriverPhone2"))
                txtEmail.Text = CStr(reader("DriverEmail1"))
                txtEmailCC.Text = CStr(reader("DriverEmail2"))
                txtAddress.Text = CStr(reader("DriverAddress1"))
                txtCity.Text = CStr(reader("DriverCity"))
                ddlState.SelectedValue = CStr(reader("DriverState"))
                txtZip.Text = Left(CStr(reader("DriverZip")), 5)
                txtNotes.Text = CStr(reader("Notes"))

                txtClinicName.Text = CStr(reader("ClinicName") & "<BR/>" & reader("ClinicAddress") & "<BR/>" & "Phone: " & reader("ClinicPhone"))
                txti3CollectionSiteLinkID.Text = CStr(reader("i3CollectionSiteLinkID"))
                txti3TestIDProvider.Text = CStr(reader("i3TestIDProvider"))
                txtVendorID.Text = CStr(reader("VendorID"))
                txtECCF.Text = CStr(reader("ClinicECCF"))
            End If
            reader.Close()
        End Using

    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("RequestTest4.aspx?cid=" & contractId & "&rid=" & RequestID)
    End Sub

    Private Sub btnSubmit_Click() Handles btnSubmit.Click


        ScheduleTest(CLng(txtVendorID.Text), txti3CollectionSiteLinkID.Text, CBool(txtECCF.Text), CStr(RequestID), txti3TestIDProvider.Text)

    End Sub
    Dim AlwaysCreateRecord As Boolean = True
    Private Sub ScheduleTest(VendorID As Long, i3CollectionSiteLinkID As String, eCCF As Boolean, RequestID As String, ProviderReferenceID As String)
        Try
            Using DB As New SqlConnection(Database.ConnectionString)

                DB.Open()
                Dim requestCheck As New SqlCommand("SELECT COUNT(*) FROM DrugAlcoholTestRequest WHERE ID=@ID AND ContractID=@ContractID", DB)
                requestCheck.Parameters.AddWithValue("ID", RequestID)
                requestCheck.Parameters.AddWithValue("ContractID", contractId)
                If CInt(requestCheck.ExecuteScalar()) = 0 Then Throw New Exception("Drug test request not found in contract.")
                Dim cmd As New SqlCommand("UPDATE DrugAlcoholTestRequest SET Result=@Result,i3CollectionSiteLinkID=@i3CollectionSiteLinkID,VendorID=@VendorID WHERE ID=@ID", DB)
                Dim Result As String = "Not Processed"
                ' Only attempt scheduling if eCCF is present, a drug test type is selected and a collection clinic is selected
                If eCCF And ddlTestTypeDrug.SelectedValue <> "None" And i3CollectionSiteLinkID <> "0" Then
                    Result = ScheduleTestWithI3ViaPost(ProviderReferenceID, i3CollectionSiteLinkID) 'Try to schedule via API
                    If Result = "{""success"":true,""message"":"""",""scheduled"":true}" Then
                        Result = "Success"
                    Else
                        ' Result remains with the response or error message from the call
                    End If
                Else
                    Session("SchedulingUrl") = ""
                End If
                cmd.Parameters.AddWithValue("Result", Result)
                cmd.Parameters.AddWithValue("i3CollectionSiteLinkID", i3CollectionSiteLinkID)
                cmd.Parameters.AddWithValue("ID", RequestID)

                cmd.Parameters.AddWithValue("VendorID", VendorID)
                cmd.ExecuteNonQuery()

                Dim PDFCreated As Boolean = False
                Dim aFile As Object = Nothing

                If ddlTestTypeDrug.SelectedValue <> "" And (eCCF = False Or Result <> "Success") Then
                    Dim ccmd As New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", DB)
                    Dim creader As SqlDataReader = ccmd.ExecuteReader()
                    creader.Read()
                    Dim setup As New SetupClass(
                        Database.ConnectionString, CStr(creader("name")),
                        CStr(creader("address1")),
                        CStr(CStr(creader("city")) & ", " & creader("state") & " " & CStr(creader("zip")).TrimEnd("-"c, " "c)),
                        CStr(creader("phone")))
                    creader.Close()

                    aFile = Reporting.DrugAlcoholTestRequestReportPrint2(setup, CLng(RequestID))
                    PDFCreated = True
                End If

                cmd.CommandText = "SELECT emailDrugTestScheduledFromId, emailDrugTestScheduledSubject, emailDrugTestScheduledBody,emailDrugTestScheduledisHTML FROM Company"
                Dim emailFrom As Integer
                Dim emailSubject As String
                Dim emailBody As String
                Dim emailHTML As Boolean
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    reader.Read()
                    emailFrom = CInt(reader(0))
                    emailSubject = CStr(reader(1))
                    emailBody = CStr(reader(2))
                    emailHTML = CBool(reader(3))
                End Using
                cmd.CommandText = "SELECT Name FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE sc.ID=@contractId"
                cmd.Parameters.AddWithValue("contractId", contractId)
                Dim ContractName As String = Convert.ToString(cmd.ExecuteScalar())
                ' Create a Dictionary of "Replacement" variables
                Dim replacements = New Dictionary(Of String, String) From {
                        {"CONTRACTID", CStr(contractId)},
                        {"CUSTOMERNAME", ContractName},
                        {"TESTID", "No Test Created in CAMS"},
                        {"DRIVERNAME", txtNameFirst.Text & " " & txtNameLast.Text},
                        {"SCHEDULEURL", CStr(Session("SchedulingUrl"))}
                    }

                For Each kvp In replacements ' Perform the "Replacement" for any of our variables that are in the body or email
                    emailSubject = emailSubject.Replace("#" & kvp.Key & "#", kvp.Value)
                    emailBody = emailBody.Replace("#" & kvp.Key & "#", kvp.Value)
                Next

                'sometimes single quotes still come through. Clean them to avoid insert errors.
                emailSubject = emailSubject.Replace("'", "")
                emailBody = emailBody.Replace("'", "")

                If Not PDFCreated Then
                    Dim autoMail As New AutomationServer_EmailsSent With {
                            .EmailFromId = emailFrom,
                            .EmailTo = String.Join(";", {
                                        txtEmail.Text,
                                    txtEmailCC.Text,
                                    "garvinex@carrier-support.example"
                                    }.Except({""})),
                            .EmailSubject = emailSubject,
                            .KeepSubject = True,
                            .EmailBody = emailBody,
                            .isHTML = emailHTML
                            }
                    autoMail.Create(DB)
                Else
                    Dim autoMail As New AutomationServer_EmailsSent With {
                            .EmailFromId = emailFrom,
                            .EmailTo = String.Join(";", {
                                        txtEmail.Text,
                                    txtEmailCC.Text,
                                    "garvinex@carrier-support.example"
                                    }.Except({""})),
                            .EmailSubject = emailSubject,
                            .KeepSubject = True,
                            .EmailBody = emailBody,
                            .EmailAttachmentName = "ControlledSubstanceAuthForm.pdf",
                            .EmailAttachmentData = CType(aFile.Item2, Byte()),
                            .EmailAttachmentLength = CLng(aFile.Item1),
                            .isHTML = emailHTML
                            }
                    autoMail.Create(DB)
                End If

                Session("RequestID") = 0
                Session("ProviderReferenceId") = ""
                Session("ClientReferenceId") = ""
                Session("SchedulingUrl") = ""
            End Using
        Catch ex1 As Exception
            Dim id As Integer = Logic.Error.Log(ex1)
            Response.Redirect("/Error.aspx?id=" & id)

        End Try
        phSubmitted.Visible = True
        phForm.Visible = False

    End Sub

    Private Function ScheduleTestWithI3ViaPost(RefID As String, SiteLinkID As String) As String

        Dim Method As String = "POST"
        Dim TestData = "{" + """case_number"":""" + RefID + """," + """collection_site_link_id"":""" + SiteLinkID + """}"
        Dim enc As UTF8Encoding = New UTF8Encoding()
        Dim JsonDataBytes As Byte() = enc.GetBytes(TestData)
        Dim uri As Uri = New Uri(i3PostScheduleURL)
        Dim PostResult As String = SendPost(uri, JsonDataBytes, "application/json", Method)
        Return PostResult

    End Function

    Private Function SendPost(uri As Uri, jsonDataBytes As Byte(), contentType As String, method As String) As String

        Dim result As String = ""
        Try
            Dim req As WebRequest = WebRequest.Create(uri)

            req.ContentType = contentType
            req.Method = method
            Dim authInfo As String = Convert.ToBase64String(Encoding.UTF8.GetBytes(i3UserName & ":" & i3UserPW))
            req.Headers.Add("Authorization", "Basic " & authInfo)
            Using stream = req.GetRequestStream()
                stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                stream.Close()
            End Using
            Using resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
                Using sr = New System.IO.StreamReader(resp.GetResponseStream())
                    Dim r As String = sr.ReadToEnd()
                    result = r
                End Using
            End Using
        Catch ex As Exception
            result = "ERROR " + ex.ToString()
        Finally
            SendPost = result
        End Try

    End Function

End Class
