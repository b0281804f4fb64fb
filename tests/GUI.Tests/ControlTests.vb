' Tests the program's own WinForms controls built in memory, with no shown form and no database.
' Each test makes its own controls and drives them through their public members. Where a behaviour
' only fires on user input, the test calls the protected OnValidating or OnKeyPress of the base
' class by reflection, so the control's own overrides and handlers run as they would on real
' input.
Imports Xunit

'The program's own controls that the entry screens rest on.
Public Class ControlTests

    <Fact>
    Public Sub ValidatorMarksTabPageAndHidesMarkWhileDisabled()
        Dim tabs As New TabControl()
        Dim page As New TabPage("Info")
        tabs.TabPages.Add(page)
        Dim v As New GUI.Validator()

        ' Setting an error on a TabPage marks the page by setting its ImageKey to the validator's
        ' icon key.
        v.SetError(page, "Name is required")
        Assert.True(v.HasErrors())
        Assert.Equal("__validator_icon", page.ImageKey)

        ' Turning the validator off hides the mark but keeps the error, because turning it back on
        ' brings the same mark back.
        v.Enabled = False
        Assert.True(String.IsNullOrEmpty(page.ImageKey))
        v.Enabled = True
        Assert.Equal("__validator_icon", page.ImageKey)

        ' An empty message removes the error for that control, so HasErrors goes back to False.
        v.SetError(page, "")
        Assert.False(v.HasErrors())

        v.SetError(page, "Name is required")
        ' Clear drops every error and takes the mark off the page as well.
        v.Clear()
        Assert.True(String.IsNullOrEmpty(page.ImageKey))
    End Sub

    <Fact>
    Public Sub SaveMonitorSeesEditsInsideGroupsUntilReset()
        Dim frm As New Form()
        Dim grp As New GroupBox()
        Dim txt As New TextBox()
        Dim ddl As New ComboBox()
        grp.Controls.Add(txt)
        grp.Controls.Add(ddl)
        frm.Controls.Add(grp)
        ' The TextBox sits inside a GroupBox rather than directly on the form, so the monitor has
        ' to reach edits in nested containers.
        Dim monitor As New GUI.SaveMonitor(frm)

        Assert.False(monitor.Edited)
        txt.Text = "changed"
        Assert.True(monitor.Edited)
        ' Reset takes the current values as the new unedited state.
        monitor.Reset()
        Assert.False(monitor.Edited)
    End Sub

    <Fact>
    Public Sub NumericTextboxKeepsOnlyNumbersPaddedToLength()
        ' With paddedLength 3, "7" is left-padded with zeros to "007", while Value still reads the
        ' number 7.0.
        Dim txt As New GUI.NumericTextbox With {.paddedLength = 3}
        txt.Text = "7"
        Assert.Equal("007", txt.Text)
        Assert.Equal(7.0, txt.Value)
        ' Text that is not a number is replaced by an empty string rather than kept.
        txt.Text = "abc"
        Assert.Equal("", txt.Text)
    End Sub

    'Leaving the box: the form's own Validating handlers run, a cleared box stays empty, typed text picks its match.
    <Fact>
    Public Sub HintedComboBoxRaisesValidatingAndLeavesAClearedBoxEmpty()
        Dim ddl As New GUI.HintedComboBox()
        ddl.Items.AddRange({New GUI.ListItem("Alpha", 1), New GUI.ListItem("Beta", 2)})
        Dim raised = 0
        AddHandler ddl.Validating, Sub() raised += 1
        ' Raises Validating as leaving the box would, without giving focus to a shown form.
        Dim leave = Sub() GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ddl, {New System.ComponentModel.CancelEventArgs()})

        ddl.Text = ""
        leave()
        Assert.Null(ddl.SelectedItem)
        Assert.Equal(1, raised)

        ' A lowercase "be" still selects "Beta" (value 2), so the match ignores case.
        ddl.Text = "be"
        leave()
        Assert.Equal(2, CType(ddl.SelectedItem, GUI.ListItem).Value)
    End Sub

    'The log book's headers: the month label spans the days shown, and a new range replaces the old headers.
    <Fact>
    Public Sub LogBookHeadersFitTheRangeAndAreReplacedByANewOne()
        Using book As New GUI.LogBook()
            Dim headers = CType(book.Controls.Find("headers", True)(0), TableLayoutPanel)
            ' From 5 Jan to 20 Jan is 16 days, so a single month label spans 16 columns, and 16 +
            ' 16 more header cells follow it, 33 in all.
            book.Dimensions = New GUI.LogBook.TDimensions With {.StartDate = #1/5/2026#, .EndDate = #1/20/2026#, .DriverCount = 2}
            Assert.Equal(1 + 16 + 16, headers.Controls.Count)
            Assert.Equal(16, headers.GetColumnSpan(headers.Controls(0)))

            ' From 30 Dec to 2 Jan is 4 days across two months, giving two month labels of 2
            ' columns each plus 4 + 4 cells, 10 in all. The count of 10 shows the earlier 33
            ' headers were removed, not added to.
            book.Dimensions = New GUI.LogBook.TDimensions With {.StartDate = #12/30/2025#, .EndDate = #1/2/2026#, .DriverCount = 1}
            Assert.Equal(2 + 4 + 4, headers.Controls.Count)
            Assert.Equal({2, 2}, {headers.GetColumnSpan(headers.Controls(0)), headers.GetColumnSpan(headers.Controls(1))})
        End Using
    End Sub

    'A message taller than the label grows the dialog, and the label grows with it, so no text is cut off.
    <Fact>
    Public Sub MessageLabelGrowsWithTheDialog()
        Using dlg As New GUI.MessageSuccess()
            Dim before = dlg.lblMessage.Height
            dlg.ClientSize = New Drawing.Size(dlg.ClientSize.Width, dlg.ClientSize.Height + 40)
            ' The label's height tracks the dialog's client height one for one, here +40 for +40.
            Assert.Equal(before + 40, dlg.lblMessage.Height)
        End Using
        Using dlg As New GUI.MessageError()
            Dim before = dlg.lblMessage.Height
            dlg.ClientSize = New Drawing.Size(dlg.ClientSize.Width, dlg.ClientSize.Height + 40)
            Assert.Equal(before + 40, dlg.lblMessage.Height)
        End Using
    End Sub

    'A key typed into the box as a user would, through the box's own key handling.
    Private Shared Function Typed(txt As TextBox, key As Char) As Boolean
        Dim press As New KeyPressEventArgs(key)
        GetType(TextBox).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(txt, {press})
        ' True means the key was let through, that is, the handler left Handled unset.
        Return Not press.Handled
    End Function

    <Fact>
    Public Sub NumericTextboxTakesAMinusOnlyInFront()
        Dim txt As New GUI.NumericTextbox()
        txt.Text = "12"
        txt.SelectionStart = 1
        ' With the caret after "1" in "12", a minus is refused; at position 0 it is accepted.
        Assert.False(Typed(txt, "-"c))
        txt.SelectionStart = 0
        Assert.True(Typed(txt, "-"c))
    End Sub

End Class
