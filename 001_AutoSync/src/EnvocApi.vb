' Wraps a JSON web API for ordering driver records, managing drivers and managing webhooks, and
' defines structures that mirror its request and response bodies. Each public method builds a
' relative path and query, serializes any request structure with Json.NET, and hands both to the
' private Send routine. Send joins the path to the configured base URL, adds the API key, writes
' the body and returns the raw response text whatever the HTTP status. The method results are
' strings, and the nested structures match the JSON bodies for Json.NET to serialize or
' deserialize.
Imports System.IO
Imports System.Net
Imports System.Web
Imports Newtonsoft.Json

Public Class EnvocApi

    ''' <summary>
    ''' Orders a record for one license by POSTing with all four values in the query string and no
    ''' body, returning the server's JSON text unparsed.
    ''' </summary>
    Public Function purchaseOdr(authority As String, driversLicenseClass As String, driversLicenseNumber As String, state As String) As String
        ' Each value is URL-encoded so spaces, ampersands or equals signs cannot break the query;
        ' for example a class of "A B" is sent as "A+B".
        Dim endpointAndQuery =
                $"odrs/request?authority={HttpUtility.UrlEncode(authority)}" +
                $"&driversLicenseClass={HttpUtility.UrlEncode(driversLicenseClass)}" +
                $"&driversLicenseNumber={HttpUtility.UrlEncode(driversLicenseNumber)}" +
                $"&state={HttpUtility.UrlEncode(state)}"

        ' No payload is passed, so Send still writes an empty body and sets Content-Length to zero
        ' because the method is POST.
        Return Send("POST", endpointAndQuery)
    End Function

    ''' <summary>
    ''' Creates a driver from the structure's JSON form; the new id, if any, comes back in the
    ''' returned text.
    ''' </summary>
    Public Function addDriver(addDriverRequest As AddDriverRequest) As String
        Dim endpointAndQuery = "drivers"
        Dim payload = JsonConvert.SerializeObject(addDriverRequest)

        Return Send("POST", endpointAndQuery, payload)
    End Function

    ''' <summary>
    ''' The integer id is joined straight onto the route, so 42 gives "drivers/42", and the full
    ''' structure is sent with PUT.
    ''' </summary>
    Public Function updateDriver(driverId As Integer, updateDriverRequest As UpdateDriverRequest) As String
        Dim endpointAndQuery = "drivers/" & driverId
        Dim payload = JsonConvert.SerializeObject(updateDriverRequest)

        Return Send("PUT", endpointAndQuery, payload)
    End Function

    ''' <summary>
    ''' Same "drivers/{id}" route as the update, but with DELETE and no body.
    ''' </summary>
    Public Function deleteDriver(driverId As Integer) As String
        Dim endpointAndQuery = "drivers/" & driverId

        Return Send("DELETE", endpointAndQuery)
    End Function

    ''' <summary>
    ''' Results are paged; omitting the argument asks for page 1.
    ''' </summary>
    Public Function getWebhooks(Optional page As Integer = 1) As String
        Dim endpointAndQuery = "webhooks?page=" & page

        Return Send("GET", endpointAndQuery)
    End Function

    Public Function addWebhook(addWebhookRequest As AddWebhookRequest) As String
        Dim endpointAndQuery = "webhooks"
        Dim payload = JsonConvert.SerializeObject(addWebhookRequest)

        Return Send("POST", endpointAndQuery, payload)
    End Function

    ''' <summary>
    ''' Removes one webhook by id through the "webhooks/{id}" route with DELETE and no body.
    ''' </summary>
    Public Function deleteWebhook(webhookId As Integer)
        Dim endpointAndQuery = "webhooks/" & webhookId

        Return Send("DELETE", endpointAndQuery)
    End Function

    ''' <summary>
    ''' Unlike getWebhooks, the page number must always be supplied here.
    ''' </summary>
    Public Function getWebhookRequests(page As Integer) As String
        Dim endpointAndQuery = "webhook-requests?page=" & page

        Return Send("GET", endpointAndQuery)
    End Function

    ''' <summary>
    ''' Performs one synchronous HTTP round trip and returns the body text; an empty payload means
    ''' no body unless the method is POST.
    ''' </summary>
    Private Function Send(method As String, endpointAndQuery As String, Optional payload As String = "") As String
        Dim baseUrl = My.Settings.EnvocApiUrl
        ' Plain concatenation with no separator, so the base URL setting must end in a slash for
        ' "drivers" to become a path segment rather than be glued onto the last one.
        Dim uri = baseUrl + endpointAndQuery
        Dim req = CType(WebRequest.Create(uri), HttpWebRequest)

        req.Accept = "application/json"
        req.ContentType = "application/json"
        req.Method = method
        req.UserAgent = "CAMS AutoSync"
        ' The stored key is sent as the whole Authorization header value, with no scheme prefix
        ' added here.
        req.Headers.Add("Authorization", My.Settings.EnvocApiKey)

        ' POST always gets a body, even an empty one, while GET and DELETE get one only when a
        ' payload is given; ContentLength must be set before the request stream is opened.
        If method = "POST" Or payload.Length > 0 Then
            ' The length is counted as UTF-8 bytes, which matches what the StreamWriter below
            ' writes by default, so non-ASCII characters do not make the declared length disagree
            ' with the bytes sent.
            req.ContentLength = System.Text.Encoding.UTF8.GetByteCount(payload)
            Using sw As New StreamWriter(req.GetRequestStream)
                sw.Write(payload)
            End Using
        End If

        Dim resp As HttpWebResponse

        ' A WebException that carries a response (for example a 400 or 404) is not treated as a
        ' failure: its body is read and returned like a success, so the returned text must be
        ' checked for success or errors.
        Try
            resp = CType(req.GetResponse(), HttpWeBResponse)
        Catch e As WebException
            If e.Response Is Nothing Then
                ' Rethrown only when there is no HTTP response at all, such as a DNS or connection
                ' failure.
                Throw
            End If
            resp = CType(e.Response, HttpWebResponse)
        End Try

        ' The whole body is read into a string with StreamReader's default UTF-8 detection; an
        ' empty body yields an empty string.
        Using sr As New StreamReader(resp.GetResponseStream)
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Matches the JSON returned by purchaseOdr; Json.NET matches property names case-insensitively
    ''' by default, so the lower-case names still bind.
    ''' </summary>
    Public Structure PurchaseOdrResponse
        Public Property success As Boolean
        Public Property errors As String()
        ''' <summary>
        ''' Nullable, so a missing or null data member deserializes to Nothing rather than a
        ''' default-filled structure.
        ''' </summary>
        Public Property data As Data_?

        Public Structure Data_
            Public Property id As Integer
            Public Property authority As String
            Public Property driverName As String
            Public Property driversLicenseClass As String
            Public Property driversLicenseNumber As String
            Public Property unparsedOdr As String
            Public Property state As String
            Public Property requestDateUtc As String

            Public Property odr As Odr_

            Public Structure Odr_
                ''' <summary>
                ''' Non-nullable Date members here make Json.NET throw if the JSON holds null for
                ''' them, while the Date? members below accept null.
                ''' </summary>
                Public Property currentDate As Date
                Public Property dateOfBirth As Date
                Public Property sex As String
                Public Property driversLicenseNumber As String
                Public Property licenseClassIndicator As String
                Public Property licenseClass As String
                Public Property dateOfIssuance As Date
                Public Property dateOfExpiration As Date
                Public Property restrictions As String
                Public Property driverStatus As String
                Public Property tollViolationIndicator As String
                Public Property licenseStatus As String
                Public Property cdlStatus As String
                Public Property driverName As String
                Public Property minorIndicator As String
                Public Property realIdIndicator As String
                Public Property endorsements As String
                Public Property driverAddress As String
                Public Property driverCity As String
                Public Property driverZipCode As String
                Public Property privacyDisclosureLiteral As String
                Public Property nonSufficientFunds As String
                Public Property militaryStatus As String
                Public Property interlockStatus As String
                Public Property delicate As String
                Public Property receiptMessage As String
                Public Property veteranIndicator As String
                Public Property recordCreatedDate As Date?
                Public Property commercialLearnersPermitClass As String
                Public Property commercialLearnersPermitExpirationDate As Date?
                Public Property commercialLearnersPermitRestrictions As String
                Public Property commercialLearnersPermitEndorsements As String
                Public Property commercialLearnersPermitStatus As String
                ''' <summary>
                ''' Arrays stay Nothing when the JSON omits them, so they should be null-checked
                ''' before being looped over.
                ''' </summary>
                Public Property convictions As Conviction()


                Public Structure Conviction
                    Public Property dateOfConviction As Date
                    Public Property violation As String
                    Public Property dateOfViolation As Date
                    Public Property courtLiteral As String
                    Public Property vehicleType As String
                    Public Property hazardousMaterialIndicator As String
                    Public Property suspensions As Suspension()
                    Public Property hardshipIssueDate As Date?
                    Public Property sr22Compliance As String
                    Public Property interlockBeginDate As Date?
                    Public Property interlockEndDate As Date?
                    Public Property disposition As String
                    Public Property pendingFeeLiteral As String
                    Public Property feeAmount As String
                    Public Property issuingAgency As String
                    Public Property arrestCity As String
                    Public Property arrestParish As String

                    Public Structure Suspension
                        Public Property suspendOrDisqualDays As String
                        Public Property suspendOrDisqualBeginDate As Date?
                        Public Property suspendOrDisqualEndDate As Date?
                        Public Property reinstateDate As Date?
                    End Structure
                End Structure

                Public Property accidents As Accident()

                Public Structure Accident
                    Public Property dateOfAccident As Date
                    Public Property caseNumberAlphaPrefix As String
                    Public Property caseNumberNumericSuffix As String
                    Public Property accidentParish As String
                    Public Property severity As String
                    Public Property driverOrOwnerOrBoth As String
                    Public Property installmentAgreementIndicator As String
                    Public Property licensePlate As String
                    Public Property vin As String
                    Public Property safetyCompliance As String
                    Public Property judgement As String
                    Public Property daysSuspended As String
                    Public Property accidentSuspendedBeginDate As Date?
                    Public Property accidentSuspendedEndDate As Date?
                    Public Property accidentReinstatementDate As Date?
                    Public Property insuranceDateOfAccident As Date?
                    Public Property insuranceCaseNUmberAlphaPrefix As String
                    Public Property insuranceCaseNUmberNumericSuffix As String
                    Public Property sr22Literal As String
                    Public Property sr22Compliance As String
                    Public Property insuranceJudgement As String
                End Structure

                Public Property medicalExaminerLastName As String
                Public Property medicalExaminerFirstName As String
                Public Property medicalExaminerMiddleName As String
                Public Property medicalExaminerSuffix As String
                Public Property driverSelfCertification As String
                Public Property medicalCertificateStatus As String
                Public Property medicalCertificateEffectiveDate As Date?
                Public Property medicalCertificateExpirationDate As Date?
                Public Property medicalCertificateRestrictions As String
                Public Property medicalExaminerJurisdiction As String
                Public Property medicalExaminerLicenseNumber As String
                Public Property medicalExaminerAreaCode As String
                Public Property medicalExaminerPhonePrefix As String
                Public Property medicalExaminerPhoneNumber As String
                Public Property medicalExaminerNationalRegNumber As String
                Public Property medicalExaminerSpecialty As String
                Public Property varianceEffectiveDate As Date?
                Public Property varianceExpirationDate As Date?
                Public Property speEffectiveDate As Date?
                Public Property speExpirationDate As Date?
                Public Property dateOfLastUpdate As Date?
                Public Property accidentTotal As String
                Public Property convictionTotal As String
                Public Property recordTotal As String
                Public Property nrLabel As String
                Public Property sequentialNumberOfForm As String
                Public Property remainingUnparsedProperties As String
            End Structure
        End Structure
    End Structure

    ''' <summary>
    ''' Serialized by addDriver; Json.NET writes the Date in ISO 8601 form by default, and as a
    ''' structure it can never itself be Nothing.
    ''' </summary>
    Public Structure AddDriverRequest
        Public Property driversLicenseNumber As String
        Public Property dateOfBirth As Date
        Public Property reasonForRequest As String
    End Structure

    ''' <summary>
    ''' Only the new driver's id is modelled inside data, which is Nothing when the JSON has no data
    ''' member or it is null.
    ''' </summary>
    Public Structure AddDriverResponse
        Public Property success As Boolean
        Public Property errors As String()
        Public Property data As Data_?

        Public Structure Data_
            Public Property id As Integer
        End Structure
    End Structure

    ''' <summary>
    ''' Sent whole with PUT, so every member is serialized, and unset strings go out as null.
    ''' </summary>
    Public Structure UpdateDriverRequest
        Public Property name As String
        Public Property streetAddress As String
        Public Property state As String
        Public Property postalCode As String
        Public Property driversLicenseNumber As String
        Public Property driversLicenseClass As String
        Public Property dateOfBirth As Date
        Public Property auditNumber As String
        Public Property reasonForRequest As String
    End Structure

    ''' <summary>
    ''' Only success is modelled; Json.NET ignores unmatched JSON members by default, so any errors
    ''' in the body are dropped when deserializing into this type.
    ''' </summary>
    Public Structure UpdateDriverResponse
        Public Property success As Boolean
    End Structure

    Public Structure DeleteDriverResponse
        Public Property success As Boolean
        Public Property errors As String()
    End Structure

    Public Structure GetWebhooksResponse
        Public Property success As Boolean
        ''' <summary>
        ''' Not nullable, so a null data member in the JSON would make Json.NET throw while
        ''' deserializing into this type.
        ''' </summary>
        Public Property data As Data_

        Public Structure Data_
            Public Property pagination As Pagination_

            Public Structure Pagination_
                Public Property page As Integer
                Public Property perPage As Integer
                ''' <summary>
                ''' Spelled with a lower-case c, which still binds because Json.NET matching is
                ''' case-insensitive by default.
                ''' </summary>
                Public Property totalPagecount As Integer
                Public Property totalRecordCount As Integer
                Public Property displayedRecordCount As Integer
            End Structure

            Public Property webhooks As Webhook()

            Public Structure Webhook
                Public Property id As Integer
                Public Property name As String
                Public Property targetUrl As String
                Public Property contentType As String
                ''' <summary>
                ''' Brackets escape the Event keyword; the JSON member name is still "event".
                ''' </summary>
                Public Property [event] As String
                Public Property isEnabled As Boolean
                Public Property authentication As String
                Public Property oAuthTokenEndpoint As String
                Public Property oAuthClientId As String
                Public Property oAuthScope As String
            End Structure
        End Structure
    End Structure

    ''' <summary>
    ''' Serialized by addWebhook; oAuthSecret is sent here but has no counterpart in the Webhook
    ''' structure read back from getWebhooks.
    ''' </summary>
    Public Structure AddWebhookRequest
        Public Property name As String
        Public Property targetUrl As String
        Public Property contentType As String
        Public Property [event] As String
        Public Property authentication As String
        Public Property oAuthTokenEndpoint As String
        Public Property oAuthClientId As String
        Public Property oAuthSecret As String
        Public Property oAuthScope As String
    End Structure

    Public Structure AddWebhookResponse
        Public Property success As Boolean
        Public Property errors As String()
        Public Property data As Data_

        Public Structure Data_
            Public Property id As Integer
        End Structure
    End Structure

    Public Structure DeleteWebhookResponse
        Public Property success As Boolean
    End Structure

    ''' <summary>
    ''' Same pagination shape as GetWebhooksResponse, declared again as its own nested type.
    ''' </summary>
    Public Structure GetWebhookRequestsResponse
        Public Property success As Boolean
        Public Property data As Data_

        Public Structure Data_
            Public Property pagination As Pagination_

            Public Structure Pagination_
                Public Property page As Integer
                Public Property perPage As Integer
                Public Property totalPagecount As Integer
                Public Property totalRecordCount As Integer
                Public Property displayedRecordCount As Integer
            End Structure

            Public Property webhookRequests As WebhookRequest()

            Public Structure WebhookRequest
                Public Property id As Integer
                Public Property targetUrl As String
                ''' <summary>
                ''' The payload is modelled as a nested object with three members, not as raw text.
                ''' </summary>
                Public Property payload As Payload_

                Public Structure Payload_
                    Public Property companyDriverId As Integer
                    Public Property driversLicenseNumber As String
                    Public Property description As String
                End Structure

                Public Property status As String
                Public Property [event] As String
                Public Property message As String
                ''' <summary>
                ''' Non-nullable, so each request entry must carry a date string that Json.NET can
                ''' parse.
                ''' </summary>
                Public Property requestDateUtc As Date
                Public Property webhookId As Integer
                Public Property authentication As String
                Public Property oAuthTokenEndpoint As String
                Public Property oAuthClientId As String
                Public Property oAuthScope As String
            End Structure
        End Structure
    End Structure

End Class
