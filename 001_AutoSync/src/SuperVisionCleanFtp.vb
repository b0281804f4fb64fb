' Deletes old SuperVision files from an FTP host. Initialize reads all settings from the first
' Company row, so it must run before the other members. GetSyncDelay returns the stored clean
' delay. Run hands SyncClean a cutoff that lies CleanDays before now and reports its deleted and
' skipped counts.
Imports System.Data.SqlClient
Imports SuperVision

Public Class SuperVisionCleanFtp
    Inherits ServiceBase
    Dim CleanDelay As Integer
    Dim CleanDays As Integer

    Dim FtpHost As String
    Dim FtpUsername As String
    Dim FtpPassword As String
    Public Overrides Sub Initialize()
        Using connection As New SqlConnection(My.Settings.ConnectionString)
            connection.Open()
            Dim cmd As New SqlCommand("SELECT TOP 1 SuperVisionSyncCleanDelay,SuperVisionSyncCleanDays,
                    SuperVisionHost,SuperVisionUsername,SuperVisionPassword
                FROM Company", connection)

            Dim rdr As SqlDataReader = cmd.ExecuteReader
            rdr.Read()
            ' The stored value is divided by 1000, and the Double result is rounded into the
            ' Integer, so 3600000 becomes 3600 and 1500 becomes 2.
            CleanDelay = rdr("SuperVisionSyncCleanDelay") / 1000
            CleanDays = rdr("SuperVisionSyncCleanDays")
            FtpHost = rdr("SuperVisionHost")
            FtpUsername = rdr("SuperVisionUsername")
            FtpPassword = rdr("SuperVisionPassword")
        End Using
    End Sub

    Public Overrides Function GetSyncDelay() As Integer
        Return CleanDelay
    End Function

    Public Overrides Function Run() As String
        ' With CleanDays of 30, the cutoff is exactly thirty days before the current moment.
        Dim purgeDate As Date = Now.AddDays(-1 * CleanDays)
        Dim cleaner As New SyncClean(FtpHost, FtpUsername, FtpPassword)
        Dim purgeResult = cleaner.Clean(purgeDate)
        Return $"Clean of old SuperVision files complete. {purgeResult.deleted} deleted. {purgeResult.skipped} skipped."
    End Function
End Class
