Option Strict On
Option Explicit On


Partial Public Class ClientMaster

    '''<summary>
    '''dsContracts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dsContracts As Global.System.Web.UI.WebControls.SqlDataSource

    '''<summary>
    '''phNavAccidents control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavAccidents As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavRegistrationDocs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavRegistrationDocs As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavCompanyPolicies control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavCompanyPolicies As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavContracts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavContracts As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavRecruiting control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavRecruiting As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavDrivers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavDrivers As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavTests control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavTests As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavRoadsideInspections control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavRoadsideInspections As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavSafetyScores control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavSafetyScores As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavTraining control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavTraining As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavVehicles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavVehicles As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phNavDocumentUpload control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phNavDocumentUpload As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phSharefile control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phSharefile As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''phContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phContent As Global.System.Web.UI.WebControls.ContentPlaceHolder
End Class
