Partial Public Class UploadFile

    '''<summary>
    '''uxRadio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRadio As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''uxAccount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAccount As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxUploadFile control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxUploadFile As Global.System.Web.UI.WebControls.FileUpload

    '''<summary>
    '''uxUpload control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxUpload As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxUploadFileGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxUploadFileGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxCrDrAmount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCrDrAmount As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxRemarks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRemarks As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxValidation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxValidation As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxCommanValidation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCommanValidation As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxUploadedDetailsRow control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxUploadedDetailsRow As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''uxUploadPanel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxUploadPanel As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxNote control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxNote As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxAccountExisting control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAccountExisting As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxExistinBatchGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExistinBatchGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''trGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trGrid As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''Table1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Table1 As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''uxModifyPanel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxModifyPanel As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxMakerView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxMakerView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxVerifyAccount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifyAccount As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxVerifyGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifyGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxVerifyBatchFileListRow control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifyBatchFileListRow As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''Table2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Table2 As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''uxVerifySearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifySearch As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxBatchApprovalGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxBatchApprovalGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxBatchGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxBatchGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxCrDrVerifyAmount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCrDrVerifyAmount As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxVerifyRemarks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifyRemarks As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxVerify control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerify As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxVerifyCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifyCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxVerifyBatch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxVerifyBatch As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxCheckerView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCheckerView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxPostedGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxPostedGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Tr1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Tr1 As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''Table3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Table3 As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''uxPostedBatch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxPostedBatch As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxPostedLevelGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxPostedLevelGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxPostedBatchdetailGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxPostedBatchdetailGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxCrDrPostedAmount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCrDrPostedAmount As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxBack control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxBack As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxPostedBatchDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxPostedBatchDetails As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxPostedView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxPostedView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxMView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxMView As Global.System.Web.UI.WebControls.MultiView

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
