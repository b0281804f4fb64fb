<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogBook
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.table = New System.Windows.Forms.TableLayoutPanel()
        Me.headers = New System.Windows.Forms.TableLayoutPanel()
        Me.tableContainer = New System.Windows.Forms.Panel()
        Me.vscroll = New System.Windows.Forms.VScrollBar()
        Me.hscroll = New System.Windows.Forms.HScrollBar()
        Me.tableContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'table
        '
        Me.table.AutoSize = True
        Me.table.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.table.ColumnCount = 2
        Me.table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.table.Location = New System.Drawing.Point(0, 0)
        Me.table.Name = "table"
        Me.table.RowCount = 2
        Me.table.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.table.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.table.Size = New System.Drawing.Size(280, 77)
        Me.table.TabIndex = 0
        '
        'headers
        '
        Me.headers.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.headers.ColumnCount = 2
        Me.headers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.headers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.headers.Location = New System.Drawing.Point(0, 0)
        Me.headers.Name = "headers"
        Me.headers.RowCount = 3
        Me.headers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.headers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.headers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.headers.Size = New System.Drawing.Size(280, 60)
        Me.headers.TabIndex = 1
        '
        'tableContainer
        '
        Me.tableContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tableContainer.Controls.Add(Me.table)
        Me.tableContainer.Location = New System.Drawing.Point(0, 60)
        Me.tableContainer.Name = "tableContainer"
        Me.tableContainer.Size = New System.Drawing.Size(280, 78)
        Me.tableContainer.TabIndex = 3
        '
        'vscroll
        '
        Me.vscroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vscroll.LargeChange = 1
        Me.vscroll.Location = New System.Drawing.Point(280, 60)
        Me.vscroll.Name = "vscroll"
        Me.vscroll.Size = New System.Drawing.Size(17, 77)
        Me.vscroll.TabIndex = 4
        '
        'hscroll
        '
        Me.hscroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hscroll.LargeChange = 1
        Me.hscroll.Location = New System.Drawing.Point(0, 137)
        Me.hscroll.Name = "hscroll"
        Me.hscroll.Size = New System.Drawing.Size(280, 17)
        Me.hscroll.TabIndex = 5
        '
        'LogBook
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.hscroll)
        Me.Controls.Add(Me.vscroll)
        Me.Controls.Add(Me.tableContainer)
        Me.Controls.Add(Me.headers)
        Me.Name = "LogBook"
        Me.Size = New System.Drawing.Size(297, 154)
        Me.tableContainer.ResumeLayout(False)
        Me.tableContainer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents table As TableLayoutPanel
    Friend WithEvents headers As TableLayoutPanel
    Friend WithEvents tableContainer As Panel
    Friend WithEvents vscroll As VScrollBar
    Friend WithEvents hscroll As HScrollBar
End Class
