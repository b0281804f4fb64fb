' A Windows Forms window whose fields hold the controls of a document manager: a document tree,
' category and contract combo boxes, a web browser pane, file dialogs, an export tab, and buttons
' to upload, save, delete, review, rotate and export. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DocumentManagerMain_OBDAVIO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses. Friend makes
    ''' the fields visible across the assembly.
    ''' </summary>
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnSave As Button
    Friend WithEvents txtFileType As TextBox
    Friend WithEvents wbDoc As WebBrowser
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnUpload As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tvDocs As TreeView
    Friend WithEvents ddlCategory As HintedComboBox
    Friend WithEvents ddlSubCategory As HintedComboBox
    Friend WithEvents ddlServiceContract As HintedComboBox
    Friend WithEvents uploadDocument As SaveFileDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents chkActive As CheckBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents txtDocID As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents txtFileName As TextBox
    Friend WithEvents chkShowDeleted As CheckBox
    Friend WithEvents ddlExtraID As HintedComboBox
    Friend WithEvents lblExtraId As Label
    Friend WithEvents txtOriginalCategoryID As TextBox
    Friend WithEvents txtFullFileName As TextBox
    Friend WithEvents txtDeletedBy As TextBox
    Friend WithEvents chkDeleted As CheckBox
    Friend WithEvents btnNew As Button
    Friend WithEvents btnCollapseAll As Button
    Friend WithEvents btnExpandAll As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents chkActiveItemsOnly As CheckBox
    Friend WithEvents btnRefresh As Button
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents chkOnlyDocsToReviewed As CheckBox
    Friend WithEvents btnMarkReviewed As Button
    Friend WithEvents txtReviewedBy As TextBox
    Friend WithEvents chkReviewed As CheckBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents txtExportItemID As TextBox
    Friend WithEvents txtExportCatID As TextBox
    Friend WithEvents btnExport As Button
    Friend WithEvents txtExportLocation As TextBox
    Friend WithEvents btnExportBrowse As Button
    Friend WithEvents txtExportItemName As TextBox
    Friend WithEvents txtExportCatName As TextBox
    Friend WithEvents txtExportSubCatID As TextBox
    Friend WithEvents txtExportType As TextBox
    Friend WithEvents txtFriendlyName As TextBox
    Friend WithEvents txtEntered As TextBox
    Friend WithEvents btnDownloadFile As Button
    Friend WithEvents btnRotate As Button

    ''' <summary>
    ''' These start as empty strings rather than Nothing, so comparisons or concatenations with them
    ''' work before any value is assigned.
    ''' </summary>
    Private OrigCategory As String = ""
    Private OrigSubCategory As String = ""
    Private OrigItem As String = ""
    Private OrigNotes As String = ""
    Private OrigDocName As String = ""
    Private OrigDeleted As String = ""

    ''' <summary>
    ''' At class level, Dim declares private fields. Both flags start False and the suffix starts
    ''' empty.
    ''' </summary>
    Dim IgnoreDragDrop As Boolean = False
    Dim OverwriteImage As Boolean = False
    Dim rotateSuffix As String = ""

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so the state fields above already hold
    ''' their defaults when the controls are created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method and does not stop in it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose, not during finalization, and
            ' it may be Nothing when no component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
