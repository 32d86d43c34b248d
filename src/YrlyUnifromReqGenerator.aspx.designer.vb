Partial Public Class Laundry_YrlyUnifromReqGenerator

    '''<summary>
    '''ScriptManger1 control.
    '''</summary>
    Protected WithEvents ScriptManger1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''UpdateProgess1 control.
    '''</summary>
    Protected WithEvents UpdateProgess1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''btnLoadEmployes control.
    '''</summary>
    Protected WithEvents btnLoadEmployes As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''txtRefDate control.
    '''</summary>
    Protected WithEvents txtRefDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''HR control.
    '''</summary>
    Protected HR As Global.System.Web.UI.WebControls.ListItem

    '''<summary>
    '''HOD control.
    '''</summary>
    Protected HOD As Global.System.Web.UI.WebControls.ListItem

    '''<summary>
    '''cmbType control.
    '''</summary>
    Protected WithEvents cmbType As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtName control.
    '''</summary>
    Protected WithEvents txtName As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''HidReqById control.
    '''</summary>
    Protected WithEvents HidReqById As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtDepartment control.
    '''</summary>
    Protected WithEvents txtDepartment As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidDepartmentId control.
    '''</summary>
    Protected WithEvents hidDepartmentId As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtRemark control.
    '''</summary>
    Protected WithEvents txtRemark As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''RptrequestGenerator control.
    '''</summary>
    Protected WithEvents RptrequestGenerator As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''cmdSave control.
    '''</summary>
    Protected WithEvents cmdSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''cmdClose control.
    '''</summary>
    Protected WithEvents cmdClose As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''DivBottomSave control.
    '''</summary>
    Protected WithEvents DivBottomSave As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''LBLmsg control.
    '''</summary>
    Protected WithEvents LBLmsg As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
