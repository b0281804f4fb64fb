Imports System.Data.SqlClient
Imports Xunit

' The SFTP folder and the company's sync clock are shared: this assembly's tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The SuperVision sync program (010): its form started as the program starts it, its buttons pressed, against the
' database, SFTP and order stand-ins on this machine.
Public Class SuperVisionAutoSyncTests
    Private Const Connection = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet"

    Shared Sub New()
        SftpServerKey.Trust()
    End Sub

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using conn As New SqlConnection(Connection)
            conn.Open()
            Dim cmd As New SqlCommand(sql & If(sql.StartsWith("INSERT"), "; SELECT @@IDENTITY", ""), conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub SyncButtonsOrderMvrsAndReadReportsBack()
        ' u comes from the clock, kept between 100000 and 900099999, so the client id, the licence
        ' number and the file tag differ from run to run.
        Dim u = CInt(Now.Ticks Mod 900000000) + 100000
        ' The sync-from time is set one second back so that the report put afterwards counts as
        ' new. The sync-to time keeps any existing value, or else starts at 2000-01-01.
        Scalar("UPDATE Company SET SuperVisionSyncFromTime = @p0, SuperVisionSyncToTime = ISNULL(SuperVisionSyncToTime, '2000-01-01'),
            SuperVisionWebLogin = 'obdavio', SuperVisionWebPassword = 'obdavio', SuperVisionWebDestination = 'http://127.0.0.1:8081/'", Now.AddSeconds(-1))
        Dim contractId = Scalar("INSERT INTO ServiceContract (CustomerID, Status, SuperVisionClientId) VALUES (1, 'Active', @p0)", u)
        Dim driverId = Scalar("INSERT INTO Driver (ContractID, FirstName, LastName, DLNumber, DLState, DOB, CDL, DocMVRReleaseForm) VALUES (@p0, 'Ann', 'Lee', @p1, 'TX', '1980-03-04', 1, 1)", contractId, "SV" & u)
        Dim ordered = Scalar("INSERT INTO SuperVision_MVRRequest (driverId, ReportType) VALUES (@p0, '3')", driverId)
        ' The report is rewritten so it points back to the seeded rows: ClientID becomes the
        ' contract's SuperVisionClientId, the licence becomes the driver's DLNumber and the
        ' Quoteback becomes the request's id.
        SftpTests.Put($"1000.mvr.{u}.1.xml", MvrReportFileTests.Report().Replace("<ClientID>77</ClientID>", $"<ClientID>{u}</ClientID>").Replace("D1234567", "SV" & u) _
            .Replace("Quoteback=""17""", $"Quoteback=""{ordered}"""))

        Using form As New SuperVisionAutoSync.Form1
            form.Show()
            ' Sync To runs first, sending the pending request; Sync From then reads the report
            ' from the server.
            form.btnSyncTo.PerformClick()
            form.btnSyncFrom.PerformClick()
        End Using
        ' The files are removed before the asserts, so a failure leaves no file with this tag on
        ' the server.
        SftpTests.RemoveAll(CStr(u))

        Assert.Equal("Sent", Scalar("SELECT RequestStatus FROM SuperVision_MVRRequest WHERE id = @p0", ordered))
        Assert.Equal("Ann", Scalar("SELECT FirstName FROM SuperVision_MVRReport WHERE driverId = @p0 AND contractId = @p1", driverId, contractId))
    End Sub

End Class
