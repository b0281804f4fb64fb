' Runs TorvevikUpdateDrivers and TorvevikGetMvrs through Run and checks what they leave in the
' database: roster rows for LA drivers, reports and incidents for pending MVR requests, request
' statuses and queued mails. Each test makes its own driver with LiveMvrDriver under a fresh
' number from Unique. The driving records come from /tmp/envoc-records.json, which one test writes
' before its run.
Imports System.IO
Imports Xunit

' AutoSync's Louisiana jobs against the database and the Envoc stand-in on this machine.
<Collection("database")>
Public Class EnvocJobTests

    <Fact>
    Public Sub UpdateDriversEnrollsLouisianaDrivers()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "LA", contractId)

        Run("TorvevikUpdateDrivers")

        ' A positive envocDriverId shows the remote side accepted the driver and its id was stored
        ' against ours.
        Assert.True(CLng(Scalar("SELECT envocDriverId FROM EnvocRoster WHERE ourDriverId = @p0", driverId)) > 0)
    End Sub

    <Fact>
    Public Sub UpdateDriversRemovesATerminatedDriver()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "LA", contractId)
        Run("TorvevikUpdateDrivers")
        ' The driver is terminated only after the first run has enrolled it, so the second run has
        ' a roster row to remove.
        Scalar("UPDATE Driver SET Terminated = 1 WHERE ID = @p0", driverId)

        Run("TorvevikUpdateDrivers")

        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM EnvocRoster WHERE ourDriverId = @p0", driverId)))
    End Sub

    <Fact>
    Public Sub GetMvrsStoresTheRecordAndMarksTheRequestReceived()
        Dim clientId = Unique(), contractId As Long
        Dim driverId = LiveMvrDriver(clientId, "LA", contractId)
        ' The record below is keyed by DL plus clientId, the licence number these tests expect
        ' LiveMvrDriver to give the driver.
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (driverId, dateSent, sentBy) VALUES (@p0, GETDATE(), 'tester')", driverId)
        ' the state's record of this licence, as the stand-in hands it out
        File.WriteAllText("/tmp/envoc-records.json", "{""DL" & clientId & """: {""driverName"": ""LEE, ANN"", ""licenseStatus"": ""SUSPENDED"", " &
            """convictions"": [{""dateOfConviction"": ""2023-01-05"", ""violation"": ""SPEEDING 15 OVER"", ""dateOfViolation"": ""2022-12-01"", ""suspensions"": []}], ""accidents"": []}}")

        Run("TorvevikGetMvrs")

        Assert.Equal("Received", Scalar("SELECT RequestStatus FROM SuperVision_MVRRequest WHERE id = @p0", requestId))
        Dim reportId = Scalar("SELECT ID FROM SuperVision_MVRReport WHERE driverId = @p0 AND ReportSource = '[Envoc]'", driverId)
        Assert.StartsWith("SPEEDING 15 OVER", CStr(Scalar("SELECT StateDescription FROM SuperVision_Incident WHERE reportId = @p0", reportId)))
    End Sub

    <Fact>
    Public Sub GetMvrsMarksARefusedRequestAndMailsTheClient()
        Dim clientId = Unique(), contractId As Long
        ' No record is written for DL plus this clientId, so the lookup finds nothing and the
        ' request is refused.
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (driverId, dateSent, sentBy) VALUES (@p0, GETDATE(), 'tester')", LiveMvrDriver(clientId, "LA", contractId))

        Run("TorvevikGetMvrs")

        Assert.Equal("Error", Scalar("SELECT RequestStatus FROM SuperVision_MVRRequest WHERE id = @p0", requestId))
        ' The LIKE pattern wants the licence number to appear before the no-record text in the
        ' mail body.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject = 'LADPS AutoServ Fatal Error' AND EmailBody LIKE @p0", $"%DL{clientId}%No driving record%")))
    End Sub

    ' A webhook whose name is not plain ASCII
    <Fact>
    Public Sub ApiSendsANameWithAnAccent()
        Dim api As New AutoSync.EnvocApi()
        Dim response = api.addWebhook(New AutoSync.EnvocApi.AddWebhookRequest With {.name = "Café " & Unique(), .targetUrl = "http://127.0.0.1/hook", .[event] = "DriverFlagged"})

        Assert.Contains("""success"": true", response)
        api.deleteWebhook(CInt(Text.RegularExpressions.Regex.Match(response, """id"": (\d+)").Groups(1).Value))
    End Sub

    ' An applicant's request (no driver, so no contract, customer or sender) is ordered like any other
    <Fact>
    Public Sub GetMvrsOrdersAnApplicantsRequestWithoutAContract()
        ' Only the licence fields are set and there is no driverId; the licence also has no
        ' record, so reaching Error shows the job got past the missing contract.
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (rDLState, rDLNumber, rDLClass, dateSent) VALUES ('LA', @p0, 'D', GETDATE())", "AP" & Unique())

        Run("TorvevikGetMvrs")

        Assert.Equal("Error", Scalar("SELECT RequestStatus FROM SuperVision_MVRRequest WHERE id = @p0", requestId))
    End Sub

    ' A removal Envoc refuses is mailed as skipped; the other drivers are still enrolled
    <Fact>
    Public Sub UpdateDriversGoesOnAfterARefusedRemoval()
        Dim u = Unique(), contractId As Long
        Dim driverId = LiveMvrDriver(u, "LA", contractId)
        Dim goneId = LiveMvrDriver(u + 1, "LA", contractId)
        Scalar("UPDATE Driver SET Terminated = 1 WHERE ID = @p0", goneId)
        ' A roster row made by hand for the terminated driver, with envocDriverId set to u, an id
        ' the remote side never issued, so its removal is refused.
        Insert("INSERT INTO EnvocRoster (envocDriverId, ourDriverId, dlNumber, dob) VALUES (@p0, @p1, @p2, '1980-03-04')", u, goneId, "DL" & (u + 1))

        Run("TorvevikUpdateDrivers")
        Scalar("DELETE FROM EnvocRoster WHERE ourDriverId = @p0", goneId)

        ' The comma after the id keeps a mail about DriverId=123 from matching when the id is 12.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject = 'Envoc AutoServ Roster Errors' AND EmailBody LIKE @p0", $"%DriverId={goneId},%")))
        Assert.True(CLng(Scalar("SELECT envocDriverId FROM EnvocRoster WHERE ourDriverId = @p0", driverId)) > 0)
    End Sub

End Class
