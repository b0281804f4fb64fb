' Times repeated saves of one driver record and logs each attempt with the seconds it took. The
' timed loop relies on the load button having set _driver first.
Imports Logic

Public Class DriverUpdateTest
    Private _driver As Driver

#Region "events"
    Private Sub btnLoadDriver_Click(sender As Object, e As EventArgs) Handles btnLoadDriver.Click
        _driver = New Driver(139446)
    End Sub

    Private Sub btnStartTest_Click(sender As Object, e As EventArgs) Handles btnStartTest.Click
        Dim _i As Int16 = 1
        txtLog.AppendText("Test Started - " & Now() & vbCrLf)
        Dim old As DateTime = Now()
        ' The bound is read from TextBox1 through JR.GetValue on every pass. A value of 3 runs
        ' attempts 1, 2 and 3.
        While _i <= JR.GetValue(TextBox1.Text)
            Try
                _driver.Save(User.current.username, User.current.id)
                ' DateDiff counts second boundaries crossed since old, so a sub-second save can
                ' log 0 or 1.
                txtLog.AppendText("Saved " & _i & " - " & Now() & " - " & DateDiff(DateInterval.Second, old, Now()) & vbCrLf)
            Catch ex As Exception
                txtLog.AppendText("ERROR " & _i & " - " & Now() & " - " & DateDiff(DateInterval.Second, old, Now()) & " - " & ex.Message & vbCrLf)
            Finally
                ' Resetting here after both successes and errors makes each logged figure cover
                ' only its own attempt.
                old = Now()
                _i += 1
            End Try
        End While
    End Sub
#End Region

    ''' <summary>
    ''' Runs the same loop and log format without saving, as a baseline for the logging alone.
    ''' </summary>
    Private Sub btnStartTestDirect_Click(sender As Object, e As EventArgs) Handles btnStartTestDirect.Click
        Dim _i As Int16 = 1
        txtLog.AppendText("Test Started - " & Now() & vbCrLf)
        Dim old As DateTime = Now()
        While _i <= JR.GetValue(TextBox1.Text)
            Try
                txtLog.AppendText("Saved " & _i & " - " & Now() & " - " & DateDiff(DateInterval.Second, old, Now()) & vbCrLf)
            Catch ex As Exception
                txtLog.AppendText("ERROR " & _i & " - " & Now() & " - " & DateDiff(DateInterval.Second, old, Now()) & vbCrLf)
            Finally
                old = Now()
                _i += 1
            End Try
        End While
    End Sub
End Class
