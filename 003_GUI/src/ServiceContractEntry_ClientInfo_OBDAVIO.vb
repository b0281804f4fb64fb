' Declares the state of a Windows Forms user control: the child controls it hosts and a few
' private fields for data and bookkeeping, with no logic of its own. Every control field is Friend
' WithEvents, so methods of the class can bind to its events through Handles clauses. The plain
' private fields hold a ServiceContract, a Logic.ThreadPool, a validation delegate, grid
' bookkeeping values and a stored event handler. The DesignerGenerated attribute marks the class
' as one the Windows Forms designer maintains.
Imports Logic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ServiceContractEntry_ClientInfo_OBDAVIO
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Private and not WithEvents, so no Handles clause can bind to it; an IContainer is the
    ''' standard holder for components that are disposed together with their owner.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend exposes each of these fields to the whole assembly. WithEvents means Handles clauses
    ''' in the class attach to whatever control is stored in the field, and assigning a different
    ''' control to the field moves those bindings to the new one.
    ''' </summary>
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTravelTotal As GUI.NumericTextbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtOvernightTotal As GUI.NumericTextbox
    Friend WithEvents txtLoadtotal As GUI.NumericTextbox
    Friend WithEvents gvLoad As System.Windows.Forms.DataGridView
    Friend WithEvents grpLoad As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteLoad As System.Windows.Forms.Button
    Friend WithEvents btnNewLoad As System.Windows.Forms.Button
    Friend WithEvents btnUpdateLoad As System.Windows.Forms.Button
    Friend WithEvents txtOvernight As GUI.NumericTextbox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ddlLoadSpecialist As GUI.HintedComboBox
    Friend WithEvents lblActiveDrivers As System.Windows.Forms.Label
    Friend WithEvents lblActiveVehicles As System.Windows.Forms.Label
    Friend WithEvents txtActiveDrivers As TextBox
    Friend WithEvents txtActiveVehicles_Trucks As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents valLoad As GUI.Validator
    Friend WithEvents ddlSafetyRating As GUI.HintedComboBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtMcNumber As TextBox
    Friend WithEvents txtDot As TextBox
    Friend WithEvents txtClientType As TextBox
    Friend WithEvents chkHazmat As CheckBox
    Friend WithEvents chkTanker As CheckBox
    Friend WithEvents chkPassenger As CheckBox
    Friend WithEvents ddlContractManager As GUI.HintedComboBox
    Friend WithEvents btnDelete As GUI.PermissionButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ddlClient As GUI.HintedComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtEdited As TextBox
    Friend WithEvents txtEntered As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtAnnualMileage As NumericTextbox
    Friend WithEvents txtGrossRevenue As NumericTextbox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents dtAnnualMileage As DateTimePicker
    Friend WithEvents dtGrossRevenue As DateTimePicker
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents ddlStatus As GUI.HintedComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtId As TextBox
    Friend WithEvents txtContact2Zip As TextBox
    Friend WithEvents ddlContact2State As GUI.HintedComboBox
    Friend WithEvents txtContact2City As TextBox
    Friend WithEvents txtContact2Address As TextBox
    Friend WithEvents txtContact2Email As TextBox
    Friend WithEvents txtContact2Phone3 As OptionallyMaskedTextBox
    Friend WithEvents txtContact2Phone2 As OptionallyMaskedTextBox
    Friend WithEvents txtContact2Phone1 As OptionallyMaskedTextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtContact2 As TextBox
    Friend WithEvents txtContact1Zip As TextBox
    Friend WithEvents ddlContact1State As GUI.HintedComboBox
    Friend WithEvents txtContact1City As TextBox
    Friend WithEvents txtContact1Address As TextBox
    Friend WithEvents txtContact1Email As TextBox
    Friend WithEvents txtContact1Phone3 As OptionallyMaskedTextBox
    Friend WithEvents txtContact1Phone2 As OptionallyMaskedTextBox
    Friend WithEvents txtContact1Phone1 As OptionallyMaskedTextBox
    Friend WithEvents txtContact1 As TextBox
    Friend WithEvents btnEnable As Button
    Friend WithEvents validator As Validator
    Friend WithEvents Label24 As Label
    Friend WithEvents txtUSDOTPIN As TextBox
    Friend WithEvents txtFMCSAPassword As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtFMCSAUsername As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtSplitMileageWith As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtMileageBillFrom As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents txtProjectedMiles As NumericTextbox
    Friend WithEvents txtActiveVehicles_Trailers As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents txtDbaName As TextBox
    Friend WithEvents txtContact2Title As TextBox
    Friend WithEvents txtContact1Title As TextBox
    Friend WithEvents ddlContact1Phone3 As GUI.HintedComboBox
    Friend WithEvents ddlContact1Phone2 As GUI.HintedComboBox
    Friend WithEvents ddlContact1Phone1 As GUI.HintedComboBox
    Friend WithEvents ddlContact2Phone3 As GUI.HintedComboBox
    Friend WithEvents ddlContact2Phone2 As GUI.HintedComboBox
    Friend WithEvents ddlContact2Phone1 As GUI.HintedComboBox
    Friend WithEvents Label48 As Label
    Friend WithEvents ctlCommodityHauled As CommodityHauledControl
    Friend WithEvents Label49 As Label
    Friend WithEvents txtLoadMinutes As NumericTextbox
    Friend WithEvents txtLoadHours As NumericTextbox
    Friend WithEvents Label39 As Label
    Friend WithEvents txtTravelMinutes As NumericTextbox
    Friend WithEvents txtTravelHours As NumericTextbox
    Friend WithEvents chkIsAgency As CheckBox
    Friend WithEvents btnSave As PermissionButton
    Friend WithEvents lblDocsToBeSorted As Label
    Friend WithEvents chkReviewPortalDocs As CheckBox
    Friend WithEvents btnMarkAllDocsReviewed As Button
    Friend WithEvents chkFMCSAAutoEnabled As CheckBox
    Friend WithEvents txtFMCSALastRun As TextBox
    Friend WithEvents dtFMCSAStartDate As DateTimePicker
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents txtZip As TextBox
    Friend WithEvents ddlState As HintedComboBox
    Friend WithEvents txtCity As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents txtAddress2 As TextBox
    Friend WithEvents txtAddress1 As TextBox
    Friend WithEvents txtBillTo As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents ddlCarrierOperation As HintedComboBox
    Friend WithEvents ctlOperationClassification As OperationClassificationControl
    Friend WithEvents txtTCSFMCSAPassword As TextBox
    Friend WithEvents txtTCSFMCSAUserName As TextBox
    Friend WithEvents txtEin As TextBox
    Friend WithEvents chkLoadPortalDefault As CheckBox
    ''' <summary>
    ''' Column fields of gvLoad, declared WithEvents like the controls, so Handles clauses can bind
    ''' to events raised by the column objects themselves rather than by the grid.
    ''' </summary>
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colSpecialistId As DataGridViewTextBoxColumn
    Friend WithEvents colSpecialist As DataGridViewTextBoxColumn
    Friend WithEvents colLoad As DataGridViewTextBoxColumn
    Friend WithEvents colOvernight As DataGridViewTextBoxColumn
    Friend WithEvents colTravel As DataGridViewTextBoxColumn
    Friend WithEvents colPortalDefault As DataGridViewTextBoxColumn
    Friend WithEvents colEntered As DataGridViewTextBoxColumn
    Friend WithEvents colEdited As DataGridViewTextBoxColumn
    Friend WithEvents chkHouseholdGoods As CheckBox
    Friend WithEvents pbTier1 As PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddlRegion As GUI.HintedComboBox

    ''' <summary>
    ''' Holds a delegate of type OnValidationDelegate; it has no initializer, so it is Nothing until
    ''' assigned and invoking it before then would throw a NullReferenceException.
    ''' </summary>
    Private _onValidation As OnValidationDelegate
    ''' <summary>
    ''' No initializer here, so the control holds no ServiceContract until one is assigned; any
    ''' member read through this field needs it set first.
    ''' </summary>
    Private _contract As ServiceContract
    ''' <summary>
    ''' Qualifying the type with Logic makes the field refer to that namespace's ThreadPool,
    ''' regardless of any other imported type with the same name.
    ''' </summary>
    Private _threadPool As Logic.ThreadPool
    ''' <summary>
    ''' A cell reference kept apart from gvLoad.CurrentCell. The grid never updates it, so it keeps
    ''' whatever cell was last stored in it until code sets it again, and it starts as Nothing.
    ''' </summary>
    Private _gvLoad_CurrentCell_old As DataGridViewCell
    ''' <summary>
    ''' A Boolean field defaults to False, so the flag reads as not set until code assigns True.
    ''' </summary>
    Private _gvLoad_NeedsResized As Boolean
    ''' <summary>
    ''' Typed as the nested DataEventing class; because the field is WithEvents, Handles clauses
    ''' bound to it follow whichever instance is assigned, and no handler runs while it is Nothing.
    ''' </summary>
    Friend WithEvents _eventsCH As CommodityHauled.DataEventing
    Friend WithEvents _eventsOC As OperationClassification.DataEventing
    ''' <summary>
    ''' Defaults to False, so anything gated on this flag stays off until the flag is explicitly
    ''' set.
    ''' </summary>
    Private LoadPerm As Boolean
    ''' <summary>
    ''' Unlike the WithEvents fields, a handler kept in a plain EventHandler field is attached and
    ''' detached only by explicit AddHandler and RemoveHandler calls; RemoveHandler detaches only
    ''' when passed the same delegate instance that was added, so that instance has to be stored.
    ''' </summary>
    Private _gvLoad_SelectionChanged As EventHandler

End Class
