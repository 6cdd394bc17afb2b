<%@ Page Inherits="ValvaTo.UI.ShowTrainingCoursePage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.ShowTrainingCoursePage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Show Training Course</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<BaseClasses:ScrollCoordinates runat="server" id="ScrollCoordinates" />
<BaseClasses:BasePageSettings runat="server" id="PageSettings" />
<Rec:TrainingCourseRecordControl runat="server" id="TrainingCourseRecordControl" TableName="TrainingCourse">
<h2><BaseClasses:Image runat="server" id="TrainingCourseDialogIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingCourseDialogTitle" Text="Show Training Course" /></h2>
<BaseClasses:ValidationSummary runat="server" id="ValidationSummary1" />
<table class="dialog">
<tr><th><BaseClasses:Literal runat="server" id="CourseCodeLabel" Text="Course Code" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="CourseCode" FieldName="CourseCode" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="CourseNameLabel" Text="Course Name" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="CourseName" FieldName="CourseName" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="RefStandardLabel" Text="Reference Standard" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="RefStandard" FieldName="RefStandard" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="DurationLabel" Text="Duration" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="Duration" FieldName="Duration" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="TrainingGoalsLabel" Text="Training Goals" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="TrainingGoals" FieldName="TrainingGoals" TextMode="MultiLine" Rows="4" Columns="50" />
<BaseClasses:RequiredFieldValidator runat="server" id="TrainingGoalsRequiredFieldValidator" ControlToValidate="TrainingGoals" ErrorMessage="Training Goals is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="TrainingGoalsTextBoxMaxLengthValidator" ControlToValidate="TrainingGoals" ErrorMessage="Training Goals is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="TrainingGoalsFieldValueValidator" ControlToValidate="TrainingGoals" ErrorMessage="Training Goals is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="TrainingGoalsRecordControlCustomValidator" ControlToValidate="TrainingGoals" />
<BaseClasses:CustomValidator runat="server" id="TrainingGoalsCustomValidator" ControlToValidate="TrainingGoals" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="RecertificationLabel" Text="Recertification" /></th><td>
<BaseClasses:FieldValueLiteral runat="server" id="Recertification" FieldName="Recertification" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="ExplanationsLabel" Text="Explanations" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Explanations" FieldName="Explanations" TextMode="MultiLine" Rows="4" Columns="50" />
<BaseClasses:RequiredFieldValidator runat="server" id="ExplanationsRequiredFieldValidator" ControlToValidate="Explanations" ErrorMessage="Explanations is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="ExplanationsTextBoxMaxLengthValidator" ControlToValidate="Explanations" ErrorMessage="Explanations is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="ExplanationsFieldValueValidator" ControlToValidate="Explanations" ErrorMessage="Explanations is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="ExplanationsRecordControlCustomValidator" ControlToValidate="Explanations" />
<BaseClasses:CustomValidator runat="server" id="ExplanationsCustomValidator" ControlToValidate="Explanations" />
</td></tr>
</table>
<Rec:TrainingRequestTableControl runat="server" id="TrainingRequestTableControl" TableName="TrainingRequest">
<h3><BaseClasses:Image runat="server" id="TrainingRequestTableIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingRequestTableTitle" Text="Training Requests" />
(<BaseClasses:PagingControl runat="server" id="TrainingRequestTotalItems" /> <BaseClasses:Label runat="server" id="TrainingRequestTotalItemsLabel" Text="items" />)</h3>
<table class="list">
<tr><th><BaseClasses:Literal runat="server" id="EmployeeNoLabel1" Text="Employee" /></th><th><BaseClasses:Literal runat="server" id="RequestDateLabel" Text="Request Date" /></th><th><BaseClasses:Literal runat="server" id="InstructorLabel1" Text="Instructor" /></th><th><BaseClasses:Literal runat="server" id="LocationLabel" Text="Location" /></th><th><BaseClasses:Literal runat="server" id="ScheduledStartDateLabel" Text="Scheduled Start Date" /></th><th><BaseClasses:Literal runat="server" id="ScheduledEndDateLabel" Text="Scheduled End Date" /></th></tr>
<BaseClasses:RecordRepeater runat="server" id="TrainingRequestTableControlRecordRepeater0"><ItemTemplate>
<Rec:TrainingRequestTableControlRecordControl runat="server" id="TrainingRequestTableControlRecordControl" TableName="TrainingRequest"><tr>
<td><BaseClasses:FieldValueLiteral runat="server" id="EmployeeNo" FieldName="EmployeeNo" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="RequestDate" FieldName="RequestDate" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Instructor" FieldName="Instructor" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Location" FieldName="Location" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="ScheduledStartDate" FieldName="ScheduledStartDate" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="ScheduledEndDate" FieldName="ScheduledEndDate" /></td>
</tr></Rec:TrainingRequestTableControlRecordControl>
</ItemTemplate></BaseClasses:RecordRepeater>
</table>
</Rec:TrainingRequestTableControl>
<div class="buttons">
<ValvaTo:ThemeButton runat="server" id="OKButton" Button-Text="OK" Button-CommandName="OK" Button-CausesValidation="false" />
</div>
</Rec:TrainingCourseRecordControl>
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
