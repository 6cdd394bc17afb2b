Namespace UI
Partial Public Class AddTrainingCoursePage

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
    Protected CourseCode As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''CourseCodeRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCodeRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''CourseCodeTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCodeTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''CourseCodeFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCodeFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''CourseCodeRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCodeRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''CourseCodeCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseCodeCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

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
    Protected CourseName As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''CourseNameRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseNameRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''CourseNameTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseNameTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''CourseNameFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseNameFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''CourseNameRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseNameRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''CourseNameCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseNameCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''CourseTypeCodeLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCodeLabel As Global.BaseClasses.Web.UI.WebControls.Literal

    '''<summary>
    '''CourseTypeCode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCode As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''CourseTypeCodeRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCodeRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''CourseTypeCodeTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCodeTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''CourseTypeCodeFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCodeFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''CourseTypeCodeRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCodeRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''CourseTypeCodeCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CourseTypeCodeCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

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
    Protected Duration As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''DurationRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected DurationRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''DurationTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected DurationTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''DurationFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected DurationFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''DurationRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected DurationRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''DurationCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected DurationCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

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
    Protected RefStandard As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''RefStandardRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandardRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''RefStandardTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandardTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''RefStandardFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandardFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''RefStandardRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandardRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''RefStandardCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RefStandardCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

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
    Protected Recertification As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

    '''<summary>
    '''RecertificationRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RecertificationRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''RecertificationTextBoxMaxLengthValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RecertificationTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

    '''<summary>
    '''RecertificationFieldValueValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RecertificationFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

    '''<summary>
    '''RecertificationRecordControlCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RecertificationRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

    '''<summary>
    '''RecertificationCustomValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RecertificationCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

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
    Protected TrainingCourseRecordControl As Global.ValvaTo.UI.Controls.AddTrainingCoursePage.TrainingCourseRecordControl

    '''<summary>
    '''SaveButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected SaveButton As Global.ValvaTo.UI.ThemeButton

    '''<summary>
    '''CancelButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected CancelButton As Global.ValvaTo.UI.ThemeButton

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
