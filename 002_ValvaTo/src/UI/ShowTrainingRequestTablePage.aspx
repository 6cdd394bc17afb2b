<%@ Page Inherits="ValvaTo.UI.BaseApplicationPage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.ShowTrainingRequestTablePage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Header" Src="Header.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Pagination" Src="Pagination.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Training Requests</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<ValvaTo:Header runat="server" id="PageHeader" />
<Rec:TrainingRequestTableControl runat="server" id="TrainingRequestTableControl" TableName="TrainingRequest">
<h2><BaseClasses:Image runat="server" id="TrainingRequestTableIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingRequestTableTitle" Text="Training Requests" />
(<BaseClasses:PagingControl runat="server" id="TrainingRequestTotalItems" /> items)</h2>
<div class="search"><BaseClasses:SearchTextControl runat="server" id="TrainingRequestSearchArea"><BaseClasses:TextBox runat="server" id="TrainingRequestSearchAreaTextBox" /></BaseClasses:SearchTextControl>
<ValvaTo:ThemeButton runat="server" id="TrainingRequestSearchButton" Button-Text="Search" Button-CommandName="Search" Button-CausesValidation="false" /></div>
<div class="filters">
<BaseClasses:Literal runat="server" id="EmployeeNoLabel" Text="Employee" /> <BaseClasses:FieldValueFilterControl runat="server" id="EmployeeNoFilter" FieldName="EmployeeNo"><BaseClasses:DropDownList runat="server" id="EmployeeNoFilterDropDownList" AutoPostBack="true" /></BaseClasses:FieldValueFilterControl>
<BaseClasses:Literal runat="server" id="CourseCodeLabel" Text="Course" /> <BaseClasses:FieldValueFilterControl runat="server" id="CourseCodeFilter" FieldName="CourseCode"><BaseClasses:DropDownList runat="server" id="CourseCodeFilterDropDownList" AutoPostBack="true" /></BaseClasses:FieldValueFilterControl>
</div>
<div class="buttons">
<ValvaTo:ThemeButton runat="server" id="TrainingRequestNewButton" Button-Text="New" Button-CommandName="New" Button-CausesValidation="false" Button-RedirectURL="AddTrainingRequestPage.aspx" />
<ValvaTo:ThemeButton runat="server" id="TrainingRequestEditButton" Button-Text="Edit" Button-CommandName="Edit" Button-CausesValidation="false" Button-RedirectURL="EditTrainingRequestPage.aspx?TrainingRequest={0}" />
<ValvaTo:ThemeButton runat="server" id="TrainingRequestDeleteButton" Button-Text="Delete" Button-CommandName="Delete" Button-CausesValidation="false" />
<ValvaTo:ThemeButton runat="server" id="TrainingRequestExportButton" Button-Text="Export" Button-CommandName="Export" Button-CausesValidation="false" />
</div>
<ValvaTo:Pagination runat="server" id="TrainingRequestPagination" />
<table class="list">
<tr><th></th><th><BaseClasses:FieldSortControl runat="server" id="EmployeeNoLabel1" FieldName="EmployeeNo" Text="Employee" /></th><th><BaseClasses:FieldSortControl runat="server" id="RequestDateLabel" FieldName="RequestDate" Text="Request Date" /></th><th><BaseClasses:FieldSortControl runat="server" id="CourseCodeLabel1" FieldName="CourseCode" Text="Course" /></th><th><BaseClasses:FieldSortControl runat="server" id="InstructorLabel" FieldName="Instructor" Text="Instructor" /></th><th><BaseClasses:FieldSortControl runat="server" id="TrainingTypeCodeLabel" FieldName="TrainingTypeCode" Text="Training Type" /></th><th><BaseClasses:FieldSortControl runat="server" id="ScheduledStartDateLabel" FieldName="ScheduledStartDate" Text="Scheduled Start Date" /></th><th><BaseClasses:FieldSortControl runat="server" id="ScheduledEndDateLabel" FieldName="ScheduledEndDate" Text="Scheduled End Date" /></th><th><BaseClasses:FieldSortControl runat="server" id="BudgetCostLabel" FieldName="BudgetCost" Text="Budget Cost" /></th><th><BaseClasses:Literal runat="server" id="CourseNotesLabel" Text="Course Notes" /></th></tr>
<BaseClasses:RecordRepeater runat="server" id="TrainingRequestTableControlRepeater"><ItemTemplate>
<Rec:TrainingRequestTableControlRecordControl runat="server" id="TrainingRequestTableControlRecordControl" TableName="TrainingRequest"><tr>
<td><BaseClasses:TableControlRadioButton runat="server" id="TrainingRequestRecordRowSelection" /> <BaseClasses:ImageButton runat="server" id="TrainingRequestRecordRowEditButton" CommandName="Edit" RedirectURL="EditTrainingRequestPage.aspx?TrainingRequest={0}" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="Edit" ToolTip="Edit" /> <BaseClasses:ImageButton runat="server" id="TrainingRequestRecordRowViewButton" CommandName="View" RedirectURL="ShowTrainingRequestPage.aspx?TrainingRequest={0}" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="View" ToolTip="View" /></td>
<td><BaseClasses:FieldValueLiteral runat="server" id="EmployeeNo" FieldName="EmployeeNo" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="RequestDate" FieldName="RequestDate" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="CourseCode" FieldName="CourseCode" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Instructor" FieldName="Instructor" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="TrainingTypeCode" FieldName="TrainingTypeCode" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="ScheduledStartDate" FieldName="ScheduledStartDate" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="ScheduledEndDate" FieldName="ScheduledEndDate" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="BudgetCost" FieldName="BudgetCost" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="CourseNotes" FieldName="CourseNotes" /></td>
</tr></Rec:TrainingRequestTableControlRecordControl>
</ItemTemplate></BaseClasses:RecordRepeater>
</table>
</Rec:TrainingRequestTableControl>
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
