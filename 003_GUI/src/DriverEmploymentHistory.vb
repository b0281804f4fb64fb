' Declares the private state fields and the Friend control fields of a Windows Forms form class,
' with no executable code of its own. The DesignerGenerated attribute marks the class as
' maintained by the forms designer, and Partial lets other declarations of the same class supply
' its constructor, layout and handlers. Every field starts at its type default, so Booleans are
' False, Longs are 0, and the string and every control field are Nothing until something assigns
' them. Because the controls are WithEvents, a method with a Handles clause naming one is attached
' when that field is assigned and detached when it is replaced.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DriverEmploymentHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes these five fields Private to the class, so only code inside this
    ''' form can read or set them.
    ''' </summary>
    Dim NotSaved As Boolean
    ''' <summary>
    ''' Both identifiers start at 0 and the last name at Nothing, so any code that reads them before
    ''' they are assigned sees those defaults rather than a real record.
    ''' </summary>
    Dim DriverID As Long
    Dim ContractID As Long
    Dim DriverLastName As String
    ''' <summary>
    ''' A separate flag from NotSaved, also False until something sets it; the two are independent
    ''' and neither is tied to the other here.
    ''' </summary>
    Dim LoadingHistory As Boolean
    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be stored in it; it
    ''' is Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not just this form,
    ''' so renaming or retyping one can affect callers outside this class.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmbEmployer As System.Windows.Forms.ComboBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents cmbFMCSR As System.Windows.Forms.ComboBox
    Friend WithEvents txtDBAName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReasonForLeaving As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents cmbReasonForLeaving As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSafetySensitive As System.Windows.Forms.ComboBox
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtMonths As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The order in which these fields are declared does not set where the controls appear or their
    ''' tab order; those come from properties such as Location and TabIndex assigned elsewhere.
    ''' </summary>
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEnteredBy As System.Windows.Forms.TextBox
    Friend WithEvents txtEditedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtFax2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtThirdParty As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefContactMethod As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The fields from here to the end describe the second tab page's content, but which container
    ''' each control sits in is set by property assignments, not by this order.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtResultTitle As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The numbered result combo boxes run from 10 down to 2, with txtResult1 and cmbResult1 after
    ''' them; they are separate fields rather than an array, so code touching all of them must name
    ''' each one.
    ''' </summary>
    Friend WithEvents cmbResult10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbResult9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbResult8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbResult7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbResult6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbResult5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbResult4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbResult3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbResult2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtResult1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbResult1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtResultComment As System.Windows.Forms.TextBox
    Friend WithEvents dtResultDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtResultName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkResultReceived As System.Windows.Forms.CheckBox
    Friend WithEvents cmbResultMethod As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each attempt, first, second and final, is declared as the same set: a CheckBox, a
    ''' DateTimePicker, a method ComboBox, and Other and Remarks text boxes, so code handling one
    ''' attempt has matching fields for the other two.
    ''' </summary>
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFinalAttemptRemarks As System.Windows.Forms.TextBox
    Friend WithEvents dtFinalAttempt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFinalAttemptOther As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkFinalAttempt As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFinalAttemptMethod As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFirstAttemptRemarks As System.Windows.Forms.TextBox
    Friend WithEvents dtFirstAttempt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFirstAttemptOther As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkFirstAttempt As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFirstAttemptMethod As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each attempt also has its own send-email button; the second attempt's button is declared
    ''' further down with its group.
    ''' </summary>
    Friend WithEvents btnSendEmailFirst As System.Windows.Forms.Button
    Friend WithEvents btnSendEmailFinal As System.Windows.Forms.Button
    Friend WithEvents btnPrintSPHRequest As System.Windows.Forms.Button
    Friend WithEvents cmbDocSig As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWebAppSig As System.Windows.Forms.ComboBox
    Friend WithEvents txtappID As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintSPHResponse As System.Windows.Forms.Button
    Friend WithEvents btnGenerateSPHRecord As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSendEmailSecond As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtSecondAttemptRemarks As System.Windows.Forms.TextBox
    Friend WithEvents dtSecondAttempt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSecondAttemptOther As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkSecondAttempt As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSecondAttemptMethod As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These eight fields share names, plus an Orig suffix, with txtContact, txtDBAName, txtZip,
    ''' txtFax, txtCity, txtPhone1, txtAddress1 and the state field; txtStateOrig is a TextBox while
    ''' cmbState is a ComboBox, so the two hold the state in different control types.
    ''' </summary>
    Friend WithEvents txtContactOrig As System.Windows.Forms.TextBox
    Friend WithEvents txtDBANameOrig As System.Windows.Forms.TextBox
    Friend WithEvents txtZipOrig As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxOrig As System.Windows.Forms.TextBox
    Friend WithEvents txtCityOrig As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone1Orig As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Orig As System.Windows.Forms.TextBox
    Friend WithEvents txtStateOrig As System.Windows.Forms.TextBox
End Class
