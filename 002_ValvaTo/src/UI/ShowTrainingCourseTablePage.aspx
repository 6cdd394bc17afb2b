<%@ Page Inherits="ValvaTo.UI.BaseApplicationPage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.ShowTrainingCourseTablePage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Header" Src="Header.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Pagination" Src="Pagination.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Training Courses</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<ValvaTo:Header runat="server" id="PageHeader" />
<Rec:TrainingCourseTableControl runat="server" id="TrainingCourseTableControl" TableName="TrainingCourse">
<h2><BaseClasses:Image runat="server" id="TrainingCourseTableIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingCourseTableTitle" Text="Training Courses" />
(<BaseClasses:PagingControl runat="server" id="TrainingCourseTotalItems" /> items)</h2>
<div class="search"><BaseClasses:SearchTextControl runat="server" id="TrainingCourseSearchArea"><BaseClasses:TextBox runat="server" id="TrainingCourseSearchAreaTextBox" /></BaseClasses:SearchTextControl>
<ValvaTo:ThemeButton runat="server" id="TrainingCourseSearchButton" Button-Text="Search" Button-CommandName="Search" Button-CausesValidation="false" /></div>
<div class="filters">
<BaseClasses:Literal runat="server" id="CourseNameLabel" Text="Course Name" /> <BaseClasses:FieldValueFilterControl runat="server" id="CourseNameFilter" FieldName="CourseName"><BaseClasses:DropDownList runat="server" id="CourseNameFilterDropDownList" AutoPostBack="true" /></BaseClasses:FieldValueFilterControl>
<BaseClasses:FieldValueFilterControl runat="server" id="CourseTypeCode1Filter" FieldName="CourseTypeCode"><BaseClasses:DropDownList runat="server" id="CourseTypeCode1FilterDropDownList" AutoPostBack="true" /></BaseClasses:FieldValueFilterControl>
</div>
<div class="buttons">
<ValvaTo:ThemeButton runat="server" id="TrainingCourseExportButton" Button-Text="Export" Button-CommandName="Export" Button-CausesValidation="false" />
</div>
<ValvaTo:Pagination runat="server" id="TrainingCoursePagination" />
<table class="list">
<tr><th></th><th><BaseClasses:FieldSortControl runat="server" id="CourseCodeLabel" FieldName="CourseCode" Text="Course Code" /></th><th><BaseClasses:FieldSortControl runat="server" id="CourseNameLabel1" FieldName="CourseName" Text="Course Name" /></th><th><BaseClasses:FieldSortControl runat="server" id="CourseTypeCodeLabel1" FieldName="CourseTypeCode" Text="Course Type Code" /></th><th><BaseClasses:FieldSortControl runat="server" id="DurationLabel" FieldName="Duration" Text="Duration" /></th><th><BaseClasses:FieldSortControl runat="server" id="RefStandardLabel" FieldName="RefStandard" Text="Reference Standard" /></th><th><BaseClasses:Literal runat="server" id="TrainingGoalsLabel" Text="Training Goals" /></th><th><BaseClasses:Literal runat="server" id="ExplanationsLabel" Text="Explanations" /></th><th><BaseClasses:FieldSortControl runat="server" id="RecertificationLabel" FieldName="Recertification" Text="Recertification" /></th></tr>
<BaseClasses:RecordRepeater runat="server" id="TrainingCourseTableControlRepeater"><ItemTemplate>
<Rec:TrainingCourseTableControlRecordControl runat="server" id="TrainingCourseTableControlRecordControl" TableName="TrainingCourse"><tr>
<td><BaseClasses:TableControlRadioButton runat="server" id="TrainingCourseRecordRowSelection" /> <BaseClasses:ImageButton runat="server" id="TrainingCourseRecordRowViewButton" CommandName="View" RedirectURL="ShowTrainingCoursePage.aspx?TrainingCourse={0}" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="View" ToolTip="View" /></td>
<td><BaseClasses:FieldValueLiteral runat="server" id="CourseCode" FieldName="CourseCode" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="CourseName" FieldName="CourseName" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="CourseTypeCode" FieldName="CourseTypeCode" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Duration" FieldName="Duration" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="RefStandard" FieldName="RefStandard" /></td><td><BaseClasses:FieldValueTextBox runat="server" id="TrainingGoals" FieldName="TrainingGoals" ReadOnly="true" TextMode="MultiLine" Rows="2" /><BaseClasses:RequiredFieldValidator runat="server" id="TrainingGoalsRequiredFieldValidator" ControlToValidate="TrainingGoals" /><BaseClasses:TextBoxMaxLengthValidator runat="server" id="TrainingGoalsTextBoxMaxLengthValidator" ControlToValidate="TrainingGoals" /><BaseClasses:FieldValueValidator runat="server" id="TrainingGoalsFieldValueValidator" ControlToValidate="TrainingGoals" /><BaseClasses:RecordControlCustomValidator runat="server" id="TrainingGoalsRecordControlCustomValidator" ControlToValidate="TrainingGoals" /><BaseClasses:CustomValidator runat="server" id="TrainingGoalsCustomValidator" ControlToValidate="TrainingGoals" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Explanations" FieldName="Explanations" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Recertification" FieldName="Recertification" /></td>
</tr></Rec:TrainingCourseTableControlRecordControl>
</ItemTemplate></BaseClasses:RecordRepeater>
</table>
</Rec:TrainingCourseTableControl>
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
