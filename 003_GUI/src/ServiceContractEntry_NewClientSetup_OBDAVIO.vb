' Declares the controls of a user control that lays out a new-client setup checklist. Most
' checklist items get a text box, a date picker and a check box that share a topic stem, such as
' txtVehicles, dtVehicles and chkVehicles. Five extra check boxes end in "UR", and one held
' service contract is the only state that is not a control. All controls are Friend WithEvents, so
' other code in the same assembly can reach them, and Handles clauses stay attached when a field
' is reassigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ServiceContractEntry_NewClientSetup_OBDAVIO
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These two containers have generic names, so their role shows only in the layout code that
    ''' parents the item controls to them.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Text boxes are listed in the same item order as the date pickers below, but some stems
    ''' differ from their partners: txtAccidentsEntered pairs with dtAccidents, txtDriversEntered
    ''' with dtDrivers, txtDAClinic with dtDAClinicRelationships, and txtDATraining with
    ''' dtDAReasonableSuspicion. Searching by one stem can therefore miss a partner control.
    ''' </summary>
    Friend WithEvents txtAccidentRegister As System.Windows.Forms.TextBox
    Friend WithEvents txtAccidentsEntered As System.Windows.Forms.TextBox
    Friend WithEvents txtClientTraining As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyPolicies As System.Windows.Forms.TextBox
    Friend WithEvents txtHazmatTraining As System.Windows.Forms.TextBox
    Friend WithEvents txtHazmatRegistration As System.Windows.Forms.TextBox
    Friend WithEvents txtSmsScores As System.Windows.Forms.TextBox
    Friend WithEvents txtRoadsideInspections As System.Windows.Forms.TextBox
    Friend WithEvents txtDATraining As System.Windows.Forms.TextBox
    Friend WithEvents txtDAClinic As System.Windows.Forms.TextBox
    Friend WithEvents txtDACCF As System.Windows.Forms.TextBox
    Friend WithEvents txtDAConsortium As System.Windows.Forms.TextBox
    Friend WithEvents txtVehicleFolders As System.Windows.Forms.TextBox
    Friend WithEvents txtVehicles As System.Windows.Forms.TextBox
    Friend WithEvents txtDriverFolders As System.Windows.Forms.TextBox
    Friend WithEvents txtDriversEntered As System.Windows.Forms.TextBox
    Friend WithEvents txtFmcsa As System.Windows.Forms.TextBox
    Friend WithEvents txtMCS90 As System.Windows.Forms.TextBox
    Friend WithEvents txtMCS150 As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceItems As System.Windows.Forms.TextBox
    Friend WithEvents txtSharefile As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One date picker per item, in the text-box order above. A picker always holds some date, so
    ''' it cannot show "no date" unless its ShowCheckBox setting is used.
    ''' </summary>
    Friend WithEvents dtAccidentRegister As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtAccidents As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtClientTraining As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtCompanyPolicies As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtHazmatTraining As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtHazmatRegistration As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtSmsScores As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtRoadsideInspections As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDAReasonableSuspicion As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDAClinicRelationships As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDACCF As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDAConsortium As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtVehicleFolders As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtVehicles As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDriverFolders As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDrivers As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFmcsa As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtMcs90 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtMcs150 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtServiceItems As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtSharefile As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The check boxes are declared in a different order from the text boxes and date pickers, so
    ''' the position of a declaration does not identify its row. Use the stem instead, noting
    ''' chkDAReasonableSuspicionTraining and chkDACCFForms.
    ''' </summary>
    Friend WithEvents chkSharefile As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccidentRegister As System.Windows.Forms.CheckBox
    Friend WithEvents chkServiceItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccidents As System.Windows.Forms.CheckBox
    Friend WithEvents chkMcs150 As System.Windows.Forms.CheckBox
    Friend WithEvents chkClientTraining As System.Windows.Forms.CheckBox
    Friend WithEvents chkMcs90 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompanyPolicies As System.Windows.Forms.CheckBox
    Friend WithEvents chkFmcsa As System.Windows.Forms.CheckBox
    Friend WithEvents chkHazmatTraining As System.Windows.Forms.CheckBox
    Friend WithEvents chkDriversEntered As System.Windows.Forms.CheckBox
    Friend WithEvents chkHazmatRegistration As System.Windows.Forms.CheckBox
    Friend WithEvents chkDriverFolders As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmsScores As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehicles As System.Windows.Forms.CheckBox
    Friend WithEvents chkRoadsideInspections As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehicleFolders As System.Windows.Forms.CheckBox
    Friend WithEvents chkDAReasonableSuspicionTraining As System.Windows.Forms.CheckBox
    Friend WithEvents chkDAConsortium As System.Windows.Forms.CheckBox
    Friend WithEvents chkDAClinicRelationships As System.Windows.Forms.CheckBox
    Friend WithEvents chkDACCFForms As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This item has a text box and date picker but no chkDachSetup among the declared fields.
    ''' </summary>
    Friend WithEvents txtDachSetup As System.Windows.Forms.TextBox
    Friend WithEvents dtDachSetup As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' These use the bare CheckBox type, which resolves only through an imported
    ''' System.Windows.Forms namespace. Four of them repeat an existing check box stem, while
    ''' chkFMCSAIntegrationUR has no base partner, and none of the five has a matching text box or
    ''' date picker.
    ''' </summary>
    Friend WithEvents chkDriverFoldersUR As CheckBox
    Friend WithEvents chkFMCSAIntegrationUR As CheckBox
    Friend WithEvents chkFmcsaUR As CheckBox
    Friend WithEvents chkMcs90UR As CheckBox
    Friend WithEvents chkMcs150UR As CheckBox

    ''' <summary>
    ''' Unlike the Friend controls, this contract is Private, so code outside the class cannot reach
    ''' it directly.
    ''' </summary>
    Private _contract As Logic.ServiceContract

End Class
