''' <summary>
''' Live counterpart of the test service, with the same flow but bound to the live connection
''' string, live user id and live password from settings, and exposed through IobviVio_Live. Parsing
''' and saving still go through the shared Global.obviVio.BackgroundReportUpdate class, and logging
''' uses the same obviVioLog table layout, reached here through the live database. Each call inserts
''' a log row first, checks the credentials, saves, and then records "Success" or a failure text on
''' that row, returning a matching status to the caller.
''' </summary>
<System.ServiceModel.ServiceBehavior(Namespace:="https://www.talrirex.com/WebServices/obviVio_Live/")>
<System.ServiceModel.Activation.AspNetCompatibilityRequirements(RequirementsMode:=System.ServiceModel.Activation.AspNetCompatibilityRequirementsMode.Allowed)>
Public Class obviVio_Live
    Implements IobviVio_Live

    Public Function BackgroundReports(params As IobviVio_Live.BackgroundReportsIn) As IobviVio_Live.BackgroundReportsOut Implements IobviVio_Live.BackgroundReports
        ' This remains 0 when the failure occurs before the log insert, and the catch below still
        ' updates using it.
        Dim LogId As Integer = 0

        Try
            'extract values from params
            Dim UserId = params.userid
            Dim Password = params.password
            Dim Data = params.data

            'open a connection for the whole method and log communication
            Using cn As New SqlClient.SqlConnection(My.MySettings.Default.obviVio_LiveConnection)
                ' The connection stays open for the whole method, so the log insert, the
                ' credential check update and the report save all share it.
                cn.Open()

                'log the communication
                LogId = LogCommunication(cn, "BackgroundReports", Data)

                'check password
                If UserId <> My.MySettings.Default.obviVio_LiveUserId Or Password <> My.MySettings.Default.obviVio_LivePassword Then
                    ' The caller is rejected unless both values match the live settings, and it
                    ' receives the 401 status together with a Failure reply.
                    System.Web.HttpContext.Current.Response.StatusCode = 401 'set http status response code to "unauthorized"

                    'log the communication failure
                    LogCommunication(cn, LogId, "Failure - Invalid UserId or Password")

                    'notify the client
                    Return New IobviVio_Live.BackgroundReportsOut("Failure", "Invalid UserId or Password")
                End If

                'split out the data into the specified object
                Dim Status = "Success"
                ' An EmailedError triggers a notification over the still-open connection; any
                ' other exception skips that step.
                Try
                    Dim reportUpdate As New Global.obviVio.BackgroundReportUpdate(Data)
                    'save to the specified database
                    Call reportUpdate.Save(cn)
                Catch ex As Global.obviVio.EmailedError
                    Call ex.SendNotification(cn)
                    ' Rethrowing hands control to the outer catch, so the caller gets Failure with
                    ' a ref# rather than Success.
                    Throw
                End Try

                'log the communication change
                LogCommunication(cn, LogId, Status)

                'notify the client
                Return New IobviVio_Live.BackgroundReportsOut(Status, Nothing)
            End Using
        Catch ex As Exception
            Dim ErrId = Logic.Error.Log(My.MySettings.Default.obviVio_LiveConnection, ex)
            ' cn has already been disposed when an exception leaves the Using block, so this
            ' overload opens a fresh live connection.
            LogCommunication(LogId, "Failure - ref#: " & ErrId)
            Return New IobviVio_Live.BackgroundReportsOut("Failure", "ref#: " & ErrId)
        End Try
    End Function

    Public Function HelloWorld(params As IobviVio_Live.HelloWorldIn) As IobviVio_Live.HelloWorldOut Implements IobviVio_Live.HelloWorld
        Dim name = params.name

        Using cn As New SqlClient.SqlConnection(My.MySettings.Default.obviVio_LiveConnection)
            cn.Open()

            'log and retrieve a log id for the communication
            Dim LogId = LogCommunication(cn, "HelloWorld", name)

            ' The embedded name is escaped by the XML literal, so markup in it arrives as text,
            ' e.g. "<x>" becomes "&lt;x&gt;".
            Dim ResultOut = <HelloWorld>Hello, <%= name %>.</HelloWorld>
            ' XElement.ToString does not emit an XML declaration, so one is prepended to the
            ' string.
            Dim Response = "<?xml version=""1.0"" encoding=""UTF-8""?>" & ResultOut.ToString

            'log the communication change
            LogCommunication(cn, LogId, Response)

            Return New IobviVio_Live.HelloWorldOut(Response)
        End Using
    End Function


    Private Function LogCommunication(connection As SqlClient.SqlConnection, method As String, payload As String) As Integer
        ' The insert and the identity lookup run as one batch on the same connection, and the new
        ' row always has direction 'in'.
        Dim cmd As New SqlClient.SqlCommand("
            INSERT INTO obviVioLog (timestamp, direction, method, payload)
            VALUES (GETDATE(), 'in', @method, @payload);
            SELECT @@IDENTITY;", connection)
        cmd.Parameters.AddWithValue("method", method)
        cmd.Parameters.AddWithValue("payload", payload)
        ' The decimal returned by @@IDENTITY is converted implicitly to the Integer id that the
        ' update overloads use.
        Return cmd.ExecuteScalar()
    End Function

    Private Sub LogCommunication(connection As SqlClient.SqlConnection, logId As Integer, response As String)
        Dim cmd As New SqlClient.SqlCommand("UPDATE obviVioLog SET response=@response WHERE id=@logId", connection)
        cmd.Parameters.AddWithValue("logId", logId)
        cmd.Parameters.AddWithValue("response", response)
        ' Sets the response text on the row with the given id, replacing any earlier value.
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub LogCommunication(logId As Integer, response As String)
        Using cn As New SqlClient.SqlConnection(My.MySettings.Default.obviVio_LiveConnection)
            cn.Open()
            LogCommunication(cn, logId, response)
        End Using
    End Sub
End Class
