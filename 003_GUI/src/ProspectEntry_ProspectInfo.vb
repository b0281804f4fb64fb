' Option Strict On turns off implicit narrowing conversions and late binding, so every conversion
' in this class must be written out explicitly. The file declares the child controls of a
' data-entry user control and the private fields that hold its working state. It is one part of a
' partial class. Each control field is Friend WithEvents, so event handlers in the class can bind
' to it with Handles clauses, and other code in the assembly can reach it directly. The private
' fields below the controls are grouped into regions and hold the edited Logic.Prospect, a thread
' pool, flags, cached values and stored delegates.
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProspectEntry_ProspectInfo
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new instance to it detaches the Handles-bound
    ''' handlers from the old control and attaches them to the new one. Assigning Nothing leaves the
    ''' handlers bound to no control. The same rule holds for every WithEvents field in this class.
    ''' </summary>
    Friend WithEvents txtOwnerAddress As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each DataGridViewTextBoxColumn object can sit in only one grid's Columns collection at a
    ''' time. Adding it to a second grid raises an exception.
    ''' </summary>
    Friend WithEvents colEdited As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEntered As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTravel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOvernight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLoad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpecialist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTravelTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents colSpecialistId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtOvernightTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtLoadTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdateLoad As System.Windows.Forms.Button
    Friend WithEvents grpLoad As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A DataGridView raises CurrentCellChanged and SelectionChanged while rows are added, removed
    ''' or re-bound, as well as on user clicks. Handlers on this grid can therefore run during
    ''' programmatic changes too.
    ''' </summary>
    Friend WithEvents gvLoad As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteLoad As System.Windows.Forms.Button
    Friend WithEvents btnNewLoad As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtOvernight As GUI.NumericTextbox
    Friend WithEvents ddlSpecialist As GUI.HintedComboBox
    ''' <summary>
    ''' Value on a DateTimePicker is a DateTime, so it always returns a date. It stays within
    ''' MinDate and MaxDate, and it never returns Nothing, even when no date has been picked.
    ''' </summary>
    Friend WithEvents dtAction As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This is a separate Validator instance from the validator field declared further down. The
    ''' two fields are distinct objects and keep separate state.
    ''' </summary>
    Friend WithEvents valLoad As GUI.Validator
    Friend WithEvents btnConvert As GUI.PermissionButton
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtEdited As System.Windows.Forms.TextBox
    Friend WithEvents txtEntered As System.Windows.Forms.TextBox
    Friend WithEvents lblAssignedTo As System.Windows.Forms.Label
    Friend WithEvents lblActionDate As System.Windows.Forms.Label
    Friend WithEvents lblNextAction As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents ddlNextAction As GUI.HintedComboBox
    Friend WithEvents ddlStatus As GUI.HintedComboBox
    Friend WithEvents txtTrailers As GUI.NumericTextbox
    Friend WithEvents txtNonCdlPowerUnits As GUI.NumericTextbox
    Friend WithEvents txtCdlPowerUnits As GUI.NumericTextbox
    Friend WithEvents txtNonCdlDrivers As GUI.NumericTextbox
    Friend WithEvents txtCdlDrivers As GUI.NumericTextbox
    Friend WithEvents ddlClientType As GUI.HintedComboBox
    Friend WithEvents ddlCarrierType As GUI.HintedComboBox
    Friend WithEvents ddlBillingState As GUI.HintedComboBox
    Friend WithEvents ddlAssignedTo As GUI.HintedComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerPhone1 As GUI.OptionallyMaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerPhone2 As GUI.OptionallyMaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerFax As GUI.OptionallyMaskedTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerCity As System.Windows.Forms.TextBox
    Friend WithEvents ddlOwnerState As GUI.HintedComboBox
    ''' <summary>
    ''' What a MaskedTextBox returns from Text depends on its TextMaskFormat setting. Depending on
    ''' that setting, literals and prompt characters are included or left out. A partly typed zip
    ''' code can therefore come back with placeholders or shorter than the mask.
    ''' </summary>
    Friend WithEvents txtOwnerZip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtComplianceAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblComplianceName As System.Windows.Forms.Label
    Friend WithEvents lblComplianceStateZip As System.Windows.Forms.Label
    Friend WithEvents txtComplianceName As System.Windows.Forms.TextBox
    Friend WithEvents lblComplianceCity As System.Windows.Forms.Label
    Friend WithEvents txtCompliancePhone1 As GUI.OptionallyMaskedTextBox
    Friend WithEvents lblComplianceEmail As System.Windows.Forms.Label
    Friend WithEvents txtCompliancePhone2 As GUI.OptionallyMaskedTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtComplianceFax As GUI.OptionallyMaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtComplianceEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblCompliancePhone1 As System.Windows.Forms.Label
    Friend WithEvents txtComplianceCity As System.Windows.Forms.TextBox
    Friend WithEvents ddlComplianceState As GUI.HintedComboBox
    Friend WithEvents txtComplianceZip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblTrailers As System.Windows.Forms.Label
    Friend WithEvents lblNonCdlPowerUnits As System.Windows.Forms.Label
    Friend WithEvents lblCdlPowerUnits As System.Windows.Forms.Label
    Friend WithEvents lblNonCdlDrivers As System.Windows.Forms.Label
    Friend WithEvents lblCdlDrivers As System.Windows.Forms.Label
    Friend WithEvents lblClientType As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblPhone3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked is True for both the Checked and the Indeterminate states when ThreeState
    ''' is on. Read CheckState if those two states must be told apart.
    ''' </summary>
    Friend WithEvents chkTimeSheetsRequired As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogsRequired As System.Windows.Forms.CheckBox
    Friend WithEvents chkTanker As System.Windows.Forms.CheckBox
    Friend WithEvents chkPassengerCarrier As System.Windows.Forms.CheckBox
    Friend WithEvents chkHazmat As System.Windows.Forms.CheckBox
    Friend WithEvents chkIftaApplicable As System.Windows.Forms.CheckBox
    Friend WithEvents txtMcNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtDotNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As GUI.OptionallyMaskedTextBox
    Friend WithEvents txtPhone2 As GUI.OptionallyMaskedTextBox
    Friend WithEvents txtPhone1 As GUI.OptionallyMaskedTextBox
    Friend WithEvents txtBillingZip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBillingCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents validator As GUI.Validator
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDbaName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtComplianceTitle As System.Windows.Forms.TextBox
    Friend WithEvents ddlPhone3 As GUI.HintedComboBox
    Friend WithEvents ddlPhone2 As GUI.HintedComboBox
    Friend WithEvents ddlPhone1 As GUI.HintedComboBox
    Friend WithEvents ddlOwnerPhone3 As GUI.HintedComboBox
    Friend WithEvents ddlOwnerPhone2 As GUI.HintedComboBox
    Friend WithEvents ddlOwnerPhone1 As GUI.HintedComboBox
    Friend WithEvents ddlCompliancePhone3 As GUI.HintedComboBox
    Friend WithEvents ddlCompliancePhone2 As GUI.HintedComboBox
    Friend WithEvents ddlCompliancePhone1 As GUI.HintedComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ctlCommodityHauled As GUI.CommodityHauledControl
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtLoadMinutes As GUI.NumericTextbox
    Friend WithEvents txtLoadHours As GUI.NumericTextbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTravelMinutes As GUI.NumericTextbox
    Friend WithEvents txtTravelHours As GUI.NumericTextbox
    Friend WithEvents lblDefaults As System.Windows.Forms.Label
    Friend WithEvents lblConvertDefaults As System.Windows.Forms.Label
    Friend WithEvents btnGenerate As GUI.PermissionButton
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ddlSafetyRating As GUI.HintedComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtEin As GUI.NumericTextbox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ddlCarrierOperation As GUI.HintedComboBox
    Friend WithEvents ctlOperationClassification As GUI.OperationClassificationControl
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnScheduleNextAction As System.Windows.Forms.Button
    Friend WithEvents chkHouseholdGoods As System.Windows.Forms.CheckBox
    Friend WithEvents btnServiceItems As System.Windows.Forms.Button

#Region " Declarations "
    ''' <summary>
    ''' The callback is held as a single delegate field rather than an event, so assigning it
    ''' replaces any earlier callback instead of adding to it. While the field is Nothing, invoking
    ''' it throws a NullReferenceException, so callers must test it first.
    ''' </summary>
    Private _onValidation As OnValidationDelegate

    ''' <summary>
    ''' This field starts as Nothing and stays Nothing until a Prospect instance is assigned. Any
    ''' member that reads its properties before then would throw.
    ''' </summary>
    Private _prospect As Logic.Prospect
    Private _threadPool As Logic.ThreadPool

    ''' <summary>
    ''' Like every Boolean field in Visual Basic, this flag starts as False. It only affects
    ''' behaviour where members of the class read it.
    ''' </summary>
    Private _isLoading As Boolean
#End Region

#Region " Loads "
    ''' <summary>
    ''' This field keeps a reference to a cell object, not row and column indexes. Comparisons with
    ''' the current cell are therefore by object identity. It starts as Nothing, so the first
    ''' comparison always differs from any real cell.
    ''' </summary>
    Private _gvLoad_CurrentCell_old As DataGridViewCell
    ''' <summary>
    ''' Declaring this field WithEvents lets Handles clauses subscribe to the events of whatever
    ''' object is stored here. Storing a different object moves the subscription, and storing
    ''' Nothing ends it.
    ''' </summary>
    Private WithEvents _eventsCCT As Logic.CustomerClientType.DataEventing
    ''' <summary>
    ''' This field follows the same WithEvents rule as the field above. Handlers bound with Handles
    ''' fire only while an object is assigned here.
    ''' </summary>
    Private WithEvents _eventsPA As Logic.ProspectAction.DataEventing
#End Region

#Region " InitializeWithProspect "
    ''' <summary>
    ''' In a Dictionary(Of Integer, String) each integer key can appear only once. Add with an
    ''' existing key throws ArgumentException, while the indexer setter overwrites silently. Reading
    ''' a missing key through the indexer throws KeyNotFoundException, and TryGetValue avoids that
    ''' exception. The field is Nothing until a dictionary is created.
    ''' </summary>
    Private _ClientTypeMap As Dictionary(Of Integer, String)
#End Region

#Region " Validate "
    ''' <summary>
    ''' Keeping the handler delegate in a field means RemoveHandler can later be given the same
    ''' target and method that AddHandler received. Removal only detaches a handler that matches
    ''' both target and method. If this field is Nothing when RemoveHandler runs, nothing is
    ''' detached.
    ''' </summary>
    Private _gvLoad_SelectionChanged As EventHandler
#End Region

#Region " Monitor Dependencies "
    ''' <summary>
    ''' This flag also starts as False. Unlike the other private fields, its name has no leading
    ''' underscore, so it can be mistaken for a local variable or a property.
    ''' </summary>
    Private Updating As Boolean
#End Region

End Class
