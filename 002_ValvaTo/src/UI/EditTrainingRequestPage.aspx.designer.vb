Option Strict On
Option Explicit On


Namespace UI

    Partial Class EditTrainingRequestPage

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
        '''TrainingRequestDialogIcon control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected TrainingRequestDialogIcon As Global.BaseClasses.Web.UI.WebControls.Image

        '''<summary>
        '''TrainingRequestDialogTitle control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected TrainingRequestDialogTitle As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''EmployeeNoLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected EmployeeNoLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''EmployeeNo control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected EmployeeNo As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

        '''<summary>
        '''RequestDateLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected RequestDateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''RequestDate control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected RequestDate As Global.BaseClasses.Web.UI.WebControls.FieldValueLiteral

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
        '''InstructorLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected InstructorLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''Instructor control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Instructor As Global.BaseClasses.Web.UI.WebControls.FieldValueDropDown

        '''<summary>
        '''InstructorRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected InstructorRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''InstructorFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected InstructorFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''InstructorRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected InstructorRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''InstructorCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected InstructorCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''InstructorFvLlsHyperLink control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected InstructorFvLlsHyperLink As Global.ValvaTo.UI.FvLlsHyperLink

        '''<summary>
        '''LocationLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected LocationLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''Location control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Location As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''LocationRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected LocationRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''LocationTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected LocationTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''LocationFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected LocationFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''LocationRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected LocationRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''LocationCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected LocationCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''ScheduledStartDateLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''ScheduledStartDate control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDate As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''ScheduledStartDateRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''ScheduledStartDateTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''ScheduledStartDateFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''ScheduledStartDateRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''ScheduledStartDateCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''ScheduledStartDateFvDsHyperLink control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledStartDateFvDsHyperLink As Global.ValvaTo.UI.FvDsHyperLink

        '''<summary>
        '''ScheduledEndDateLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''ScheduledEndDate control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDate As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''ScheduledEndDateRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''ScheduledEndDateTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''ScheduledEndDateFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''ScheduledEndDateRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''ScheduledEndDateCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''ScheduledEndDateFvDsHyperLink control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected ScheduledEndDateFvDsHyperLink As Global.ValvaTo.UI.FvDsHyperLink

        '''<summary>
        '''BudgetCostLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCostLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''BudgetCost control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCost As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''BudgetCostRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCostRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''BudgetCostTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCostTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''BudgetCostFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCostFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''BudgetCostRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCostRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''BudgetCostCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected BudgetCostCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''CourseNotesLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotesLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''CourseNotes control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotes As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''CourseNotesRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotesRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''CourseNotesTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotesTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''CourseNotesFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotesFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''CourseNotesRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotesRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''CourseNotesCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected CourseNotesCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''Approval1Label control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1Label As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''Approval1 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1 As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''Approval1RequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1RequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''Approval1TextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1TextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''Approval1FieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1FieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''Approval1RecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1RecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''Approval1CustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1CustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''Approval1DateLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''Approval1Date control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1Date As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''Approval1DateRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''Approval1DateTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''Approval1DateFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''Approval1DateRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''Approval1DateCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''Approval1DateFvDsHyperLink control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval1DateFvDsHyperLink As Global.ValvaTo.UI.FvDsHyperLink

        '''<summary>
        '''Approval2Label control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2Label As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''Approval2 control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2 As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''Approval2RequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2RequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''Approval2TextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2TextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''Approval2FieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2FieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''Approval2RecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2RecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''Approval2CustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2CustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''Approval2DateLabel control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateLabel As Global.BaseClasses.Web.UI.WebControls.Literal

        '''<summary>
        '''Approval2Date control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2Date As Global.BaseClasses.Web.UI.WebControls.FieldValueTextBox

        '''<summary>
        '''Approval2DateRequiredFieldValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

        '''<summary>
        '''Approval2DateTextBoxMaxLengthValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateTextBoxMaxLengthValidator As Global.BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator

        '''<summary>
        '''Approval2DateFieldValueValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateFieldValueValidator As Global.BaseClasses.Web.UI.WebControls.FieldValueValidator

        '''<summary>
        '''Approval2DateRecordControlCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateRecordControlCustomValidator As Global.BaseClasses.Web.UI.WebControls.RecordControlCustomValidator

        '''<summary>
        '''Approval2DateCustomValidator control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateCustomValidator As Global.BaseClasses.Web.UI.WebControls.CustomValidator

        '''<summary>
        '''Approval2DateFvDsHyperLink control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected Approval2DateFvDsHyperLink As Global.ValvaTo.UI.FvDsHyperLink

        '''<summary>
        '''TrainingRequestRecordControl control.
        '''</summary>
        '''<remarks>
        '''Auto-generated field.
        '''To modify move field declaration from designer file to code-behind file.
        '''</remarks>
        Protected TrainingRequestRecordControl As Global.ValvaTo.UI.Controls.EditTrainingRequestPage.TrainingRequestRecordControl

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
