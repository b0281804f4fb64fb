Partial Public Class SendPreEmploymentMVR

    '''<summary>
    '''litId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents litId As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''litName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents litName As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''litSubmitted control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents litSubmitted As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''phRequired control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phRequired As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phRequired2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phRequired2 As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''chkBundle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBundle As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkBundle2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBundle2 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkBundle6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBundle6 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkBundle3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBundle3 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkBundle5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBundle5 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkBundle4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBundle4 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkSPH control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkSPH As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkMVR control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkMVR As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkSubstanceTest control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkSubstanceTest As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkPSP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkPSP As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkCriminalBackgroundDatabase control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkCriminalBackgroundDatabase As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkDACH control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkDACH As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''chkAddApplicantToDriverList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkAddApplicantToDriverList As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''phAddApplicanttoDriverList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phAddApplicanttoDriverList As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''chkAddApplicantToDriverListAck control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkAddApplicantToDriverListAck As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''txtHireDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtHireDate As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''cmbCDL control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbCDL As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtApplicantNotes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtApplicantNotes As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtRequestorName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtRequestorName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtRequestorTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtRequestorTitle As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''signature control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents signature As Global.Web.Signature

    '''<summary>
    '''btnCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSubmit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSubmit As Global.System.Web.UI.WebControls.Button
End Class
