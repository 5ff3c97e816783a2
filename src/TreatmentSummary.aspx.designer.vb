Partial Public Class EMR_TreatmentSummary

    '''<summary>
    '''spnDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents spnDate As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''spnDocCaption control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents spnDocCaption As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''spnDoctor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents spnDoctor As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SpnHospitalHead control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SpnHospitalHead As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SpnHospital control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SpnHospital As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidTreatmentFDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidTreatmentFDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidTreatmentTDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidTreatmentTDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidOpnKey control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidOpnKey As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitSlNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVisitSlNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidmhcode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidmhcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnPrintRights control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnPrintRights As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnMultiVitals control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnMultiVitals As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnShowConsultdiv control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnShowConsultdiv As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnMoreDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnMoreDetails As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnDataHideCon control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnDataHideCon As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''spnDSCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents spnDSCount As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divTreatmentPacs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divTreatmentPacs As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divToolHead control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divToolHead As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divViewVisitDates control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divViewVisitDates As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divViewVisitDatesHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divViewVisitDatesHistory As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnDocSelEnable control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnDocSelEnable As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnHideLabresults control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnHideLabresults As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnDefaultHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnDefaultHistory As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnHistoryAllDept control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnHistoryAllDept As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnShowSummary control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnShowSummary As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnShowHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnShowHistory As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnShowIpnotes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnShowIpnotes As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnShowDS control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnShowDS As Global.System.Web.UI.HtmlControls.HtmlInputHidden

End Class
