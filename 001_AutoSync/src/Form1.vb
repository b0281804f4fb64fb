' Hosts the sync engine in a window. Loading forces TLS 1.2, resets and reloads settings, routes
' engine log text into a text box, initializes the engine and lists its scheduled items. A timer
' runs all scheduled work, and the run button runs only the selected items. Both turn the timer
' off for the duration, so no tick fires mid-run. Closing the form shuts the engine down.
Imports System.Net
Imports System.ComponentModel

Public Class Form1
    Dim engine As New Engine

    Sub Form1_Load() Handles MyBase.Load
        Try
            ' Overwrites the process-wide protocol setting with TLS 1.2 only, before the engine
            ' makes any connection.
            ServicePointManager.SecurityProtocol = (SecurityProtocolType.Tls12)
            My.Settings.Reset()
            My.Settings.Reload()
            If My.Settings.GoogleAPISync = "YES" Then
                Text &= " - Google API"
            End If

            ' Attached before Initialize so that log lines raised during initialization also reach
            ' the text box.
            AddHandler engine.LogEntryAdded, Sub(text As String)
                                                 txtLog.AppendText(text & vbCrLf)
                                             End Sub

            engine.Initialize(My.Settings.GoogleAPISync)
            clkTick.Enabled = True

            For Each item As ScheduledItem In engine.Services
                lstServices.Items.Add(item.Name)
            Next
        Catch e As Exception
            MessageBox.Show(e.ToString)
            Me.Close()
        End Try
    End Sub

    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        engine.Shutdown()
    End Sub

    Private Sub btnExit_Click() Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnRunSelected_Click() Handles btnRunSelected.Click
        clkTick.Enabled = False
        For Each item In lstServices.SelectedItems
            engine.RunItem(item)
        Next
        clkTick.Enabled = True
    End Sub

    Private Sub clkTick_Tick() Handles clkTick.Tick
        clkTick.Enabled = False
        engine.RunAllScheduled()
        clkTick.Enabled = True
    End Sub

    Private Sub btnRunSelected_Click(sender As Object, e As EventArgs) Handles btnRunSelected.Click

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub clkTick_Tick(sender As Object, e As EventArgs) Handles clkTick.Tick

    End Sub
End Class
