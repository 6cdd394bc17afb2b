<%@ Page Inherits="ValvaTo.UI.BaseApplicationPage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.AddTrainingRequestPage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Add Training Request</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<BaseClasses:ScrollCoordinates runat="server" id="ScrollCoordinates" />
<BaseClasses:BasePageSettings runat="server" id="PageSettings" />
<Rec:TrainingRequestRecordControl runat="server" id="TrainingRequestRecordControl" TableName="TrainingRequest">
<h2><BaseClasses:Image runat="server" id="TrainingRequestDialogIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingRequestDialogTitle" Text="Add Training Request" /></h2>
<BaseClasses:ValidationSummary runat="server" id="ValidationSummary1" />
<table class="dialog">
<tr><th><BaseClasses:Literal runat="server" id="EmployeeNoLabel" Text="Employee" /></th><td>
<BaseClasses:FieldValueDropDown runat="server" id="EmployeeNo" FieldName="EmployeeNo" LookupTable="Employee" LookupValueField="EmployeeNo" LookupTextField="FullName" />
<ValvaTo:FvLlsHyperLink runat="server" id="EmployeeNoFvLlsHyperLink" ControlToUpdate="EmployeeNo" Table="Employee" Field="EmployeeNo" DisplayField="FullName" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="EmployeeNoRequiredFieldValidator" ControlToValidate="EmployeeNo" ErrorMessage="Employee is required." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="EmployeeNoFieldValueValidator" ControlToValidate="EmployeeNo" ErrorMessage="Employee is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="EmployeeNoRecordControlCustomValidator" ControlToValidate="EmployeeNo" />
<BaseClasses:CustomValidator runat="server" id="EmployeeNoCustomValidator" ControlToValidate="EmployeeNo" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="RequestDateLabel" Text="Request Date" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="RequestDate" FieldName="RequestDate" />
<ValvaTo:FvDsHyperLink runat="server" id="RequestDateFvDsHyperLink" ControlToUpdate="RequestDate" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="RequestDateRequiredFieldValidator" ControlToValidate="RequestDate" ErrorMessage="Request Date is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="RequestDateTextBoxMaxLengthValidator" ControlToValidate="RequestDate" ErrorMessage="Request Date is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="RequestDateFieldValueValidator" ControlToValidate="RequestDate" ErrorMessage="Request Date is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="RequestDateRecordControlCustomValidator" ControlToValidate="RequestDate" />
<BaseClasses:CustomValidator runat="server" id="RequestDateCustomValidator" ControlToValidate="RequestDate" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="CourseCodeLabel" Text="Course Code" /></th><td>
<BaseClasses:FieldValueDropDown runat="server" id="CourseCode" FieldName="CourseCode" LookupTable="TrainingCourse" LookupValueField="CourseCode" LookupTextField="CourseName" />
<ValvaTo:FvLlsHyperLink runat="server" id="CourseCodeFvLlsHyperLink" ControlToUpdate="CourseCode" Table="TrainingCourse" Field="CourseCode" DisplayField="CourseName" Text="..." />
<BaseClasses:RequiredFieldValidator runat="server" id="CourseCodeRequiredFieldValidator" ControlToValidate="CourseCode" ErrorMessage="Course Code is required." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="CourseCodeFieldValueValidator" ControlToValidate="CourseCode" ErrorMessage="Course Code is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="CourseCodeRecordControlCustomValidator" ControlToValidate="CourseCode" />
<BaseClasses:CustomValidator runat="server" id="CourseCodeCustomValidator" ControlToValidate="CourseCode" />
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
