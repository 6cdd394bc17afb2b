Namespace UI
Partial Public Class ShowTrainingCoursePage

    '''<summary>
    '''Head1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''ScrollCoordinates control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ScrollCoordinates As Global.BaseClasses.Web.UI.WebControls.ScrollCoordinates

    '''<summary>
    '''PageSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected PageSettings As Global.BaseClasses.Web.UI.WebControls.BasePageSettings

    '''<summary>
    '''TrainingCourseDialogIcon control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingCourseDialogIcon As Global.BaseClasses.Web.UI.WebControls.Image

    '''<summary>
    '''TrainingCourseDialogTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingCourseDialogTitle As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''CourseCodeLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCodeLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''CourseCode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCode As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

    '''<summary>
    '''CourseNameLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseNameLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''CourseName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseName As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

    '''<summary>
    '''RefStandardLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandardLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''RefStandard control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandard As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

    '''<summary>
    '''DurationLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected DurationLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''Duration control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Duration As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

    '''<summary>
    '''TrainingGoalsLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoalsLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''TrainingGoals control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoals As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''TrainingGoalsRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoalsRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''TrainingGoalsTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoalsTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''TrainingGoalsFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoalsFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''TrainingGoalsRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoalsRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''TrainingGoalsCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingGoalsCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''RecertificationLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RecertificationLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''Recertification control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Recertification As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

    '''<summary>
    '''ExplanationsLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ExplanationsLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''Explanations control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Explanations As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''ExplanationsRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ExplanationsRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''ExplanationsTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ExplanationsTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''ExplanationsFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ExplanationsFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''ExplanationsRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ExplanationsRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''ExplanationsCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ExplanationsCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''TrainingCourseRecordControl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingCourseRecordControl As Global.ValvaTo.UI.Controls.ShowTrainingCoursePage.TrainingCourseRecordControl

    '''<summary>
    '''TrainingRequestTableIcon control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingRequestTableIcon As Global.BaseClasses.Web.UI.WebControls.Image

    '''<summary>
    '''TrainingRequestTableTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingRequestTableTitle As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''TrainingRequestTotalItems control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingRequestTotalItems As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''TrainingRequestTotalItemsLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingRequestTotalItemsLabel As Global.BaseClasses.Web.UI.WebControls.Label

    '''<summary>
    '''EmployeeNoLabel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected EmployeeNoLabel1 As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''RequestDateLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RequestDateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''InstructorLabel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected InstructorLabel1 As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''LocationLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected LocationLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''ScheduledStartDateLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ScheduledStartDateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''ScheduledEndDateLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ScheduledEndDateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''TrainingRequestTableControlRecordRepeater0 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingRequestTableControlRecordRepeater0 As Global.BaseClasses.Web.UI.WebControls.RecordRepeater

    '''<summary>
    '''TrainingRequestTableControl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected TrainingRequestTableControl As Global.ValvaTo.UI.Controls.ShowTrainingCoursePage.TrainingRequestTableControl

    '''<summary>
    '''OKButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected OKButton As Global.ValvaTo.UI.ThemeButton

    '''<summary>
    '''PageFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected PageFooter As Global.ValvaTo.UI.Footer

    '''<summary>
    '''ValidationSummary1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ValidationSummary1 As Global.BaseClasses.Web.UI.WebControls.ValidationSummary

    '''<summary>
    '''Form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''Body1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Body1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
End Class
End Namespace
