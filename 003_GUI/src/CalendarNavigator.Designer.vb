<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarNavigator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalendarNavigator))
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabCalendar = New System.Windows.Forms.TabPage()
        Me.tabFilters = New System.Windows.Forms.TabPage()
        Me.tabContents_Calendar = New GUI.CalendarNavigator_Calendar()
        Me.CalendarNavigator_Filters1 = New GUI.CalendarNavigator_Filters()
        Me.tabs.SuspendLayout()
        Me.tabCalendar.SuspendLayout()
        Me.tabFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabCalendar)
        Me.tabs.Controls.Add(Me.tabFilters)
        Me.tabs.Location = New System.Drawing.Point(12, 12)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(812, 544)
        Me.tabs.TabIndex = 0
        '
        'tabCalendar
        '
        Me.tabCalendar.Controls.Add(Me.tabContents_Calendar)
        Me.tabCalendar.Location = New System.Drawing.Point(4, 22)
        Me.tabCalendar.Name = "tabCalendar"
        Me.tabCalendar.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCalendar.Size = New System.Drawing.Size(804, 518)
        Me.tabCalendar.TabIndex = 0
        Me.tabCalendar.Text = "Calendar"
        Me.tabCalendar.UseVisualStyleBackColor = True
        '
        'tabFilters
        '
        Me.tabFilters.Controls.Add(Me.CalendarNavigator_Filters1)
        Me.tabFilters.Location = New System.Drawing.Point(4, 22)
        Me.tabFilters.Name = "tabFilters"
        Me.tabFilters.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFilters.Size = New System.Drawing.Size(804, 518)
        Me.tabFilters.TabIndex = 1
        Me.tabFilters.Text = "Filters"
        Me.tabFilters.UseVisualStyleBackColor = True
        '
        'tabContents_Calendar
        '
        Me.tabContents_Calendar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabContents_Calendar.Location = New System.Drawing.Point(0, 0)
        Me.tabContents_Calendar.Name = "tabContents_Calendar"
        Me.tabContents_Calendar.Size = New System.Drawing.Size(804, 518)
        Me.tabContents_Calendar.TabIndex = 0
        '
        'CalendarNavigator_Filters1
        '
        Me.CalendarNavigator_Filters1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CalendarNavigator_Filters1.Location = New System.Drawing.Point(0, 0)
        Me.CalendarNavigator_Filters1.MinimumSize = New System.Drawing.Size(804, 518)
        Me.CalendarNavigator_Filters1.Name = "CalendarNavigator_Filters1"
        Me.CalendarNavigator_Filters1.Size = New System.Drawing.Size(804, 518)
        Me.CalendarNavigator_Filters1.TabIndex = 0
        '
        'CalendarNavigator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(836, 568)
        Me.Controls.Add(Me.tabs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(852, 607)
        Me.Name = "CalendarNavigator"
        Me.Text = "Calendar Navigator"
        Me.tabs.ResumeLayout(False)
        Me.tabCalendar.ResumeLayout(False)
        Me.tabFilters.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabCalendar As System.Windows.Forms.TabPage
    Friend WithEvents tabFilters As System.Windows.Forms.TabPage
    Friend WithEvents tabContents_Calendar As GUI.CalendarNavigator_Calendar
    Friend WithEvents CalendarNavigator_Filters1 As GUI.CalendarNavigator_Filters
End Class
