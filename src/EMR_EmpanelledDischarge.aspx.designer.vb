Partial Public Class EMR_EmpanelledDischarge

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''hidTxtPrepearedCode control.
    '''</summary>
    Protected WithEvents hidTxtPrepearedCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnIrnSlno control.
    '''</summary>
    Protected WithEvents hdnIrnSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnOpnKey control.
    '''</summary>
    Protected WithEvents hdnOpnKey As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdndischarged control.
    '''</summary>
    Protected WithEvents hdndischarged As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''divLoadMessage control.
    '''</summary>
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''TxtDate control.
    '''</summary>
    Protected WithEvents TxtDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''TxtRemarks control.
    '''</summary>
    Protected WithEvents TxtRemarks As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''hidProgSlno control.
    '''</summary>
    Protected WithEvents hidProgSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''DivCarePlanIP control.
    '''</summary>
    Protected WithEvents DivCarePlanIP As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SummaryDiv control.
    '''</summary>
    Protected WithEvents SummaryDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btSave control.
    '''</summary>
    Protected WithEvents btSave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''Update1 control.
    '''</summary>
    Protected WithEvents Update1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''ProgressNote control.
    '''</summary>
    Protected WithEvents ProgressNote As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
