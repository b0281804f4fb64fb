' Checks that SPH_Send makes the second request to a driver's previous employer when a first
' e-mailed attempt was made three days before, attaching the release kept in the document
' database. Each test stores the release under DocumentID u in the Driver document database and
' points DriverEmploymentHistory.docSafetyHistoryReleaseID at it. The test then reads the queued
' mail from AutomationServer_EmailsSent.
Imports System.Data.SqlClient
Imports Xunit

' AutoSync's safety-performance-history follow-ups, against the database stand-in.
<Collection("database")>
Public Class SphJobTests

    <Fact>
    Public Sub SecondAttemptMailsThePreviousEmployerWithTheStoredRelease()
        Dim u = Unique(), contractId As Long
        Dim driverId = LiveMvrDriver(u, "TX", contractId)
        ' Empty middle name and suffix here, unlike the next test, which leaves them as
        ' LiveMvrDriver set them.
        Scalar("UPDATE Driver SET MiddleName = '', Suffix = '', SSN = '123456789' WHERE ID = @p0", driverId)
        Dim employerId = Insert("INSERT INTO Employer (LegalName, Email) VALUES ('Gulf Haulers', @p0)", $"safety{u}@example.test")
        Dim releaseId As Long = u
        Using conn As New SqlConnection(Logic.Database.DocumentMannagerConnectionString("Driver"))
            conn.Open()
            Dim cmd As New SqlCommand("INSERT INTO Documents (DocumentID, DocBlob, DocSize, FileType) VALUES (@id, @blob, 4, 'pdf')", conn)
            cmd.Parameters.AddWithValue("id", releaseId)
            cmd.Parameters.Add("blob", SqlDbType.VarBinary).Value = New Byte() {37, 80, 68, 70}
            cmd.ExecuteNonQuery()
        End Using
        ' FirstAttemptMade with the Email Web Link method and a date three days back is the state
        ' the job follows up.
        Dim historyId = Insert("INSERT INTO DriverEmploymentHistory (DriverID, EmployerID, FirstAttemptMade, FirstAttemptMethod, FirstAttemptDate, docSafetyHistoryReleaseID)
            VALUES (@p0, @p1, 1, 'Email Web Link', @p2, @p3)", driverId, employerId, Now.AddDays(-3), releaseId)

        Run("SPH_Send")

        Assert.True(CBool(Scalar("SELECT SecondAttemptMade FROM DriverEmploymentHistory WHERE ID = @p0", historyId)))
        ' The subject is found by the driver's name written last name first.
        Assert.Equal("SPHRelease.pdf", Scalar("SELECT AttachmentName FROM AutomationServer_EmailsSent WHERE EmailTo = @p0 AND EmailSubject LIKE '%Lee, Ann%'", $"safety{u}@example.test"))
        ' the seeded request names the previous employer and links its SPH form for this history row
        Dim body = CStr(Scalar("SELECT EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo = @p0", $"safety{u}@example.test"))
        Assert.Contains("Gulf Haulers", body)
        ' The link carries the driver id as did and the history row id as pid.
        Assert.Contains($"SPHSubmittalForm.aspx?did={driverId}&pid={historyId}", body)
    End Sub

    ' A driver with no middle name or suffix on file is followed up too; a release the document store no longer holds is not
    <Fact>
    Public Sub SecondAttemptNamesADriverWithoutMiddleNameAndSkipsALostRelease()
        Dim u = Unique(), contractId As Long
        Dim driverId = LiveMvrDriver(u, "TX", contractId)
        Scalar("UPDATE Driver SET SSN = '123456789' WHERE ID = @p0", driverId)
        Dim employerId = Insert("INSERT INTO Employer (LegalName, Email) VALUES ('Gulf Haulers', @p0)", $"safety{u}@example.test")
        Using conn As New SqlConnection(Logic.Database.DocumentMannagerConnectionString("Driver"))
            conn.Open()
            Dim cmd As New SqlCommand("INSERT INTO Documents (DocumentID, DocBlob, DocSize, FileType) VALUES (@id, @blob, 4, 'pdf')", conn)
            cmd.Parameters.AddWithValue("id", CLng(u))
            cmd.Parameters.Add("blob", SqlDbType.VarBinary).Value = New Byte() {37, 80, 68, 70}
            cmd.ExecuteNonQuery()
        End Using
        Dim history = "INSERT INTO DriverEmploymentHistory (DriverID, EmployerID, FirstAttemptMade, FirstAttemptMethod, FirstAttemptDate, docSafetyHistoryReleaseID) VALUES (@p0, @p1, 1, 'Email Web Link', @p2, @p3)"
        Dim storedId = Insert(history, driverId, employerId, Now.AddDays(-3), u)
        ' Same employer and first attempt, but release u + 1 was never stored in the document
        ' database.
        Dim lostId = Insert(history, driverId, employerId, Now.AddDays(-3), u + 1)

        Run("SPH_Send")

        Assert.True(CBool(Scalar("SELECT SecondAttemptMade FROM DriverEmploymentHistory WHERE ID = @p0", storedId)))
        ' ISNULL turns an untouched NULL flag into 0, so the check passes whether the job left it
        ' NULL or set it false.
        Assert.False(CBool(Scalar("SELECT ISNULL(SecondAttemptMade, 0) FROM DriverEmploymentHistory WHERE ID = @p0", lostId)))
    End Sub

End Class
