Option Strict On
Option Explicit On


Partial Public Class DS_DisplaySystemHome

    '''<summary>
    '''titName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents titName As Global.System.Web.UI.HtmlControls.HtmlTitle

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''divShow control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divShow As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divQms control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divQms As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divOPReg control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divOPReg As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divMessages control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divMessages As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divRooms control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divRooms As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divRadMapping control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divRadMapping As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divDoctorMapping control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divDoctorMapping As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divDisplaySystem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divDisplaySystem As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divUserGroup control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divUserGroup As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divPharmBill control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divPharmBill As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divPharmacyDispensing control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divPharmacyDispensing As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divOpTokenCalls control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divOpTokenCalls As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divSettings As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divLogout control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divLogout As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''UpdatePanle1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanle1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''hidouCode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidouCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''DdlOutLet control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DdlOutLet As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''frmHome control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents frmHome As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
