' Stacks label and control rows from top to bottom, keeps Print and Exit below the last row and
' resizes the window to fit. Each derived screen adds its rows in field initializers, names its
' report in ReportName and passes its values in SetParameters. Print builds a ReportProcessQueue,
' lets SetParameters fill it or cancel, processes it and shows it as an MDI child before closing
' the dialog.
Imports Logic

'A report screen: the parameters its report takes, then Print hands them to ReportProcessQueue and shows the report
'in the MDI (as InvoiceDetailReportScreen does). Each report screen adds its parameter controls and fills the queue.
Public Class ReportScreen
    Inherits Form

    ''' <summary>
    ''' Top of the next row; each Add moves it below the control it just placed, plus 8 pixels.
    ''' </summary>
    Private _y As Integer = 12
    Friend WithEvents btnPrint As New Button With {.Text = "Print", .Size = New Size(75, 23)}
    Friend WithEvents btnExit As New Button With {.Text = "Exit", .Size = New Size(75, 23)}
    Friend LastReport As ReportProcessQueue

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
    End Sub

    Protected Function Add(Of T As Control)(label As String, ctl As T) As T
        Controls.Add(New Label With {.Text = label, .AutoSize = True, .Location = New Point(12, _y + 3)})
        ctl.Location = New Point(130, _y)
        ' Controls narrower than 200 are widened to 200, but checkboxes keep their own width
        ' (AddCheck gives them 20).
        If ctl.Width < 200 AndAlso Not TypeOf ctl Is CheckBox Then ctl.Width = 200
        Controls.Add(ctl)
        _y = ctl.Bottom + 8
        ' The buttons are moved on every Add so they stay below the newest row. For example, a
        ' 20-high control at y 12 sets _y to 40, the buttons to 44 and the client height to 44 +
        ' 23 + 12 = 79.
        btnPrint.Location = New Point(130, _y + 4)
        btnExit.Location = New Point(255, _y + 4)
        Controls.Add(btnPrint)
        Controls.Add(btnExit)
        ClientSize = New Size(345, btnExit.Bottom + 12)
        Return ctl
    End Function

    Protected Function AddDate(label As String, value As Date) As DateTimePicker
        Return Add(label, New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = value})
    End Function

    Protected Function AddCheck(label As String, Optional checked As Boolean = False) As CheckBox
        Return Add(label, New CheckBox With {.Checked = checked, .Width = 20})
    End Function

    Protected Function AddChoice(label As String, ParamArray choices As String()) As ComboBox
        Dim ddl = Add(label, New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
        ddl.Items.AddRange(choices)
        ' Needs at least one choice, because index 0 must exist for the first item to be selected.
        ddl.SelectedIndex = 0
        Return ddl
    End Function

    Protected Function AddList(label As String, items As IEnumerable(Of KeyValuePair(Of Integer, String))) As CheckedListBox
        Dim lst = Add(label, New CheckedListBox With {.Height = 120, .CheckOnClick = True})
        ' Each item becomes a ListItem of text and key, so a checked item's Value gives back its
        ' key.
        lst.Items.AddRange(items.Select(Function(i) New ListItem(i.Value, i.Key)).ToArray())
        Return lst
    End Function

    'Sets the report's own parameters on the queue; returns False (after saying why) when something is missing.
    Protected Overridable Function SetParameters(report As ReportProcessQueue) As Boolean
        Return True
    End Function

    Protected Overridable ReadOnly Property ReportName As String
        Get
            Return ""
        End Get
    End Property

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim report As New ReportProcessQueue
            report.SetReport_Name(ReportName)
            report.SetReport_Setup(JR.CAMSReportingSetup)
            report.SetReport_CurrentUser(User.current.username)
            report.SetReport_Preview(True)
            ' When SetParameters refuses, nothing is processed and the dialog stays open.
            If Not SetParameters(report) Then Return
            report.ProcessReport()
            LastReport = report
            report.MdiParent = MDI
            report.Show()
            ' The dialog closes only after the report is shown; an exception at any earlier step
            ' goes to HandleException and leaves it open.
            Me.Close()
        Catch ex As Exception
            Me.HandleException("Unable to print the report.", ex)
        End Try
    End Sub
End Class
