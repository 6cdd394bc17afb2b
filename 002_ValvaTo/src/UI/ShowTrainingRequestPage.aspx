<%@ Page Inherits="ValvaTo.UI.BaseApplicationPage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.ShowTrainingRequestPage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Show Training Request</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<BaseClasses:ScrollCoordinates runat="server" id="ScrollCoordinates" />
<BaseClasses:BasePageSettings runat="server" id="PageSettings" />
<Rec:TrainingRequestRecordControl runat="server" id="TrainingRequestRecordControl" TableName="TrainingRequest">
<h2><BaseClasses:Image runat="server" id="TrainingRequestDialogIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingRequestDialogTitle" Text="Show Training Request" /></h2>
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
<BaseClasses:FieldValueLiteral runat="server" id="Instructor" FieldName="Instructor" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="LocationLabel" Text="Location" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="Location" FieldName="Location" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="ScheduledStartDateLabel" Text="Scheduled Start Date" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="ScheduledStartDate" FieldName="ScheduledStartDate" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="ScheduledEndDateLabel" Text="Scheduled End Date" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="ScheduledEndDate" FieldName="ScheduledEndDate" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="BudgetCostLabel" Text="Budget Cost" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="BudgetCost" FieldName="BudgetCost" />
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
<BaseClasses:FieldValueLiteral runat="server" id="Approval1" FieldName="Approval1" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval1DateLabel" Text="Approval 1 Date" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="Approval1Date" FieldName="Approval1Date" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval2Label" Text="Approval 2" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="Approval2" FieldName="Approval2" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="Approval2DateLabel" Text="Approval 2 Date" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="Approval2Date" FieldName="Approval2Date" />
</td></tr>
</table>
<div class="buttons">
<ValvaTo:ThemeButton runat="server" id="OKButton" Button-Text="OK" Button-CommandName="OK" Button-CausesValidation="false" />
</div>
</Rec:TrainingRequestRecordControl>
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
