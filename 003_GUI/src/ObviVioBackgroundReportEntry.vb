' Loads a logged payload from obviVioLog by id into the payload box and saves it as a background
' report update; a batch button replays failed log entries the same way. The text boxes carry the
' data: LoadData writes txtPayload and ProcessData reads it, so a load must come before a process.
Imports System.Data.SqlClient
Public Class ObviVioBackgroundReportEntry

    Private Sub ObviVioBackgroundReportEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtLogId.Text = ""
        txtPayload.Text = ""

    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click

        LoadData()

    End Sub

    Private Sub LoadData()

        Try
            Using cn As New SqlConnection(Logic.Database.ConnectionString)

                cn.Open()

                Dim cmd As New SqlCommand("SELECT payload FROM obviVioLog WHERE id=@logId", cn)
                cmd.Parameters.AddWithValue("logId", CInt(txtLogId.Value))
                ' A missing row leaves the payload box empty, which the batch loop uses to skip
                ' that id.
                txtPayload.Text = CStr(cmd.ExecuteScalar())

            End Using
        Catch ex As Exception
            MessageError.ShowDialog("Error", "Error loading log id", ex)
        End Try

    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click

        ProcessData()

    End Sub

    Private Sub ProcessData()
        Try
            Using cn As New SqlConnection(Logic.Database.ConnectionString)

                cn.Open()

                Dim backgroundReportUpdate As obviVio.BackgroundReportUpdate = New obviVio.BackgroundReportUpdate(txtPayload.Text)
                backgroundReportUpdate.Save(cn)

            End Using
        Catch ex As Exception
            MessageError.ShowDialog("Error", "Error processing payload", ex)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            Using cn As New SqlConnection(Logic.Database.ConnectionString)

                cn.Open()

                ' Selects only responses starting with "Failure" inside a fixed id range, newest
                ' first.
                Dim cmd As New SqlCommand("SELECT id FROM obviVioLog where response like 'Failure%' and id between 363036 and 373768 ORDER BY id DESC", cn)
                Dim reader = cmd.ExecuteReader()

                ' The reader holds this connection while LoadData and ProcessData each open their
                ' own, so the loop does not share it.
                While reader.Read()
                    Me.txtLogId.Text = CStr(reader("ID"))
                    ' Clearing first stops a failed load from reprocessing the previous id's
                    ' payload.
                    txtPayload.Text = ""
                    LoadData()
                    If txtPayload.Text <> "" Then
                        ProcessData()
                    End If
                End While
                reader.Close()

                txtPayload.Text = ""
            End Using

        Catch ex As Exception
            MessageError.ShowDialog("Error", "Error loading log id", ex)
        End Try

    End Sub
End Class
