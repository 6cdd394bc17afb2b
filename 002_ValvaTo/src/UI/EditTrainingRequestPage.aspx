<%@ Page Inherits="ValvaTo.UI.EditTrainingRequestPage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.EditTrainingRequestPage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Edit Training Request</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<BaseClasses:ScrollCoordinates runat="server" id="ScrollCoordinates" />
<BaseClasses:BasePageSettings runat="server" id="PageSettings" />
<Rec:TrainingRequestRecordControl runat="server" id="TrainingRequestRecordControl" TableName="TrainingRequest">
<h2><BaseClasses:Image runat="server" id="TrainingRequestDialogIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingRequestDialogTitle" Text="Edit Training Request" /></h2>
<BaseClasses:ValidationSummary runat="server" id="ValidationSummary1" />
<table class="dialog">
<tr><th><BaseClasses:Literal runat="server" id="EmployeeNoLabel" Text="Employee" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="EmployeeNo" FieldName="EmployeeNo" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="RequestDateLabel" Text="Request Date" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="RequestDate" FieldName="RequestDate" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="CourseCodeLabel" Text="Course Code" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="CourseCode" FieldName="CourseCode" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="InstructorLabel" Text="Instructor" /></th><td>
<BaseClasses:FieldValueDropDown runat="server" id="Instructor" FieldName="Instructor" LookupTable="TrainingInstructor" LookupValueField="InstructorCode" LookupTextField="InstructorName" />
<ValvaTo:FvLlsHyperLink runat="server" id="InstructorFvLlsHyperLink" ControlToUpdate="Instructor" Table="TrainingInstructor" Field="InstructorCode" DisplayField="InstructorName" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="InstructorRequiredFieldValidator" ControlToValidate="Instructor" ErrorMessage="Instructor is required." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="InstructorFieldValueValidator" ControlToValidate="Instructor" ErrorMessage="Instructor is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="InstructorRecordControlCustomValidator" ControlToValidate="Instructor" />
<BaseClasses:CustomValidator runat="server" id="InstructorCustomValidator" ControlToValidate="Instructor" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="LocationLabel" Text="Location" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Location" FieldName="Location" />
<BaseClasses:RequiredFieldValidator runat="server" id="LocationRequiredFieldValidator" ControlToValidate="Location" ErrorMessage="Location is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="LocationTextBoxMaxLengthValidator" ControlToValidate="Location" ErrorMessage="Location is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="LocationFieldValueValidator" ControlToValidate="Location" ErrorMessage="Location is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="LocationRecordControlCustomValidator" ControlToValidate="Location" />
<BaseClasses:CustomValidator runat="server" id="LocationCustomValidator" ControlToValidate="Location" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="ScheduledStartDateLabel" Text="Scheduled Start Date" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="ScheduledStartDate" FieldName="ScheduledStartDate" />
<ValvaTo:FvDsHyperLink runat="server" id="ScheduledStartDateFvDsHyperLink" ControlToUpdate="ScheduledStartDate" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="ScheduledStartDateRequiredFieldValidator" ControlToValidate="ScheduledStartDate" ErrorMessage="Scheduled Start Date is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="ScheduledStartDateTextBoxMaxLengthValidator" ControlToValidate="ScheduledStartDate" ErrorMessage="Scheduled Start Date is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="ScheduledStartDateFieldValueValidator" ControlToValidate="ScheduledStartDate" ErrorMessage="Scheduled Start Date is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="ScheduledStartDateRecordControlCustomValidator" ControlToValidate="ScheduledStartDate" />
<BaseClasses:CustomValidator runat="server" id="ScheduledStartDateCustomValidator" ControlToValidate="ScheduledStartDate" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="ScheduledEndDateLabel" Text="Scheduled End Date" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="ScheduledEndDate" FieldName="ScheduledEndDate" />
<ValvaTo:FvDsHyperLink runat="server" id="ScheduledEndDateFvDsHyperLink" ControlToUpdate="ScheduledEndDate" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="ScheduledEndDateRequiredFieldValidator" ControlToValidate="ScheduledEndDate" ErrorMessage="Scheduled End Date is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="ScheduledEndDateTextBoxMaxLengthValidator" ControlToValidate="ScheduledEndDate" ErrorMessage="Scheduled End Date is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="ScheduledEndDateFieldValueValidator" ControlToValidate="ScheduledEndDate" ErrorMessage="Scheduled End Date is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="ScheduledEndDateRecordControlCustomValidator" ControlToValidate="ScheduledEndDate" />
<BaseClasses:CustomValidator runat="server" id="ScheduledEndDateCustomValidator" ControlToValidate="ScheduledEndDate" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="BudgetCostLabel" Text="Budget Cost" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="BudgetCost" FieldName="BudgetCost" />
<BaseClasses:RequiredFieldValidator runat="server" id="BudgetCostRequiredFieldValidator" ControlToValidate="BudgetCost" ErrorMessage="Budget Cost is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="BudgetCostTextBoxMaxLengthValidator" ControlToValidate="BudgetCost" ErrorMessage="Budget Cost is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="BudgetCostFieldValueValidator" ControlToValidate="BudgetCost" ErrorMessage="Budget Cost is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="BudgetCostRecordControlCustomValidator" ControlToValidate="BudgetCost" />
<BaseClasses:CustomValidator runat="server" id="BudgetCostCustomValidator" ControlToValidate="BudgetCost" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="CourseNotesLabel" Text="Course Notes" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="CourseNotes" FieldName="CourseNotes" TextMode="MultiLine" Rows="4" Columns="50" />
<BaseClasses:RequiredFieldValidator runat="server" id="CourseNotesRequiredFieldValidator" ControlToValidate="CourseNotes" ErrorMessage="Course Notes is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="CourseNotesTextBoxMaxLengthValidator" ControlToValidate="CourseNotes" ErrorMessage="Course Notes is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="CourseNotesFieldValueValidator" ControlToValidate="CourseNotes" ErrorMessage="Course Notes is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="CourseNotesRecordControlCustomValidator" ControlToValidate="CourseNotes" />
<BaseClasses:CustomValidator runat="server" id="CourseNotesCustomValidator" ControlToValidate="CourseNotes" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval1Label" Text="Approval 1" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Approval1" FieldName="Approval1" />
<BaseClasses:RequiredFieldValidator runat="server" id="Approval1RequiredFieldValidator" ControlToValidate="Approval1" ErrorMessage="Approval 1 is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="Approval1TextBoxMaxLengthValidator" ControlToValidate="Approval1" ErrorMessage="Approval 1 is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="Approval1FieldValueValidator" ControlToValidate="Approval1" ErrorMessage="Approval 1 is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="Approval1RecordControlCustomValidator" ControlToValidate="Approval1" />
<BaseClasses:CustomValidator runat="server" id="Approval1CustomValidator" ControlToValidate="Approval1" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval1DateLabel" Text="Approval 1 Date" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Approval1Date" FieldName="Approval1Date" />
<ValvaTo:FvDsHyperLink runat="server" id="Approval1DateFvDsHyperLink" ControlToUpdate="Approval1Date" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="Approval1DateRequiredFieldValidator" ControlToValidate="Approval1Date" ErrorMessage="Approval 1 Date is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="Approval1DateTextBoxMaxLengthValidator" ControlToValidate="Approval1Date" ErrorMessage="Approval 1 Date is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="Approval1DateFieldValueValidator" ControlToValidate="Approval1Date" ErrorMessage="Approval 1 Date is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="Approval1DateRecordControlCustomValidator" ControlToValidate="Approval1Date" />
<BaseClasses:CustomValidator runat="server" id="Approval1DateCustomValidator" ControlToValidate="Approval1Date" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval2Label" Text="Approval 2" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Approval2" FieldName="Approval2" />
<BaseClasses:RequiredFieldValidator runat="server" id="Approval2RequiredFieldValidator" ControlToValidate="Approval2" ErrorMessage="Approval 2 is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="Approval2TextBoxMaxLengthValidator" ControlToValidate="Approval2" ErrorMessage="Approval 2 is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="Approval2FieldValueValidator" ControlToValidate="Approval2" ErrorMessage="Approval 2 is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="Approval2RecordControlCustomValidator" ControlToValidate="Approval2" />
<BaseClasses:CustomValidator runat="server" id="Approval2CustomValidator" ControlToValidate="Approval2" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval2DateLabel" Text="Approval 2 Date" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Approval2Date" FieldName="Approval2Date" />
<ValvaTo:FvDsHyperLink runat="server" id="Approval2DateFvDsHyperLink" ControlToUpdate="Approval2Date" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="Approval2DateRequiredFieldValidator" ControlToValidate="Approval2Date" ErrorMessage="Approval 2 Date is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="Approval2DateTextBoxMaxLengthValidator" ControlToValidate="Approval2Date" ErrorMessage="Approval 2 Date is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="Approval2DateFieldValueValidator" ControlToValidate="Approval2Date" ErrorMessage="Approval 2 Date is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="Approval2DateRecordControlCustomValidator" ControlToValidate="Approval2Date" />
<BaseClasses:CustomValidator runat="server" id="Approval2DateCustomValidator" ControlToValidate="Approval2Date" />
</td></tr>
</table>
<div class="buttons">
<ValvaTo:ThemeButton runat="server" id="SaveButton" Button-Text="Save" Button-CommandName="Save" />
<ValvaTo:ThemeButton runat="server" id="CancelButton" Button-Text="Cancel" Button-CommandName="Cancel" Button-CausesValidation="false" />
</div>
</Rec:TrainingRequestRecordControl>
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
