<%@ Page Inherits="ValvaTo.UI.BaseApplicationPage" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.EditTrainingCoursePage" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Edit Training Course</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<BaseClasses:ScrollCoordinates runat="server" id="ScrollCoordinates" />
<BaseClasses:BasePageSettings runat="server" id="PageSettings" />
<Rec:TrainingCourseRecordControl runat="server" id="TrainingCourseRecordControl" TableName="TrainingCourse">
<h2><BaseClasses:Image runat="server" id="TrainingCourseDialogIcon" ImageUrl="../Images/blank.gif" AlternateText="" /> <BaseClasses:Literal runat="server" id="TrainingCourseDialogTitle" Text="Edit Training Course" /></h2>
<BaseClasses:ValidationSummary runat="server" id="ValidationSummary1" />
<table class="dialog">
<tr><th><BaseClasses:Literal runat="server" id="CourseCodeLabel" Text="Course Code" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="CourseCode" FieldName="CourseCode" />
<BaseClasses:RequiredFieldValidator runat="server" id="CourseCodeRequiredFieldValidator" ControlToValidate="CourseCode" ErrorMessage="Course Code is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="CourseCodeTextBoxMaxLengthValidator" ControlToValidate="CourseCode" ErrorMessage="Course Code is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="CourseCodeFieldValueValidator" ControlToValidate="CourseCode" ErrorMessage="Course Code is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="CourseCodeRecordControlCustomValidator" ControlToValidate="CourseCode" />
<BaseClasses:CustomValidator runat="server" id="CourseCodeCustomValidator" ControlToValidate="CourseCode" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="CourseNameLabel" Text="Course Name" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="CourseName" FieldName="CourseName" />
<BaseClasses:RequiredFieldValidator runat="server" id="CourseNameRequiredFieldValidator" ControlToValidate="CourseName" ErrorMessage="Course Name is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="CourseNameTextBoxMaxLengthValidator" ControlToValidate="CourseName" ErrorMessage="Course Name is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="CourseNameFieldValueValidator" ControlToValidate="CourseName" ErrorMessage="Course Name is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="CourseNameRecordControlCustomValidator" ControlToValidate="CourseName" />
<BaseClasses:CustomValidator runat="server" id="CourseNameCustomValidator" ControlToValidate="CourseName" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="CourseTypeCodeLabel" Text="Course Type Code" /></th><td>
<BaseClasses:FieldValueDropDown runat="server" id="CourseTypeCode" FieldName="CourseTypeCode" LookupTable="TrainingType" LookupValueField="TypeCode" LookupTextField="TypeDescription" />
<BaseClasses:RequiredFieldValidator runat="server" id="CourseTypeCodeRequiredFieldValidator" ControlToValidate="CourseTypeCode" ErrorMessage="Course Type Code is required." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="CourseTypeCodeFieldValueValidator" ControlToValidate="CourseTypeCode" ErrorMessage="Course Type Code is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="CourseTypeCodeRecordControlCustomValidator" ControlToValidate="CourseTypeCode" />
<BaseClasses:CustomValidator runat="server" id="CourseTypeCodeCustomValidator" ControlToValidate="CourseTypeCode" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="DurationLabel" Text="Duration" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="Duration" FieldName="Duration" />
<BaseClasses:RequiredFieldValidator runat="server" id="DurationRequiredFieldValidator" ControlToValidate="Duration" ErrorMessage="Duration is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="DurationTextBoxMaxLengthValidator" ControlToValidate="Duration" ErrorMessage="Duration is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="DurationFieldValueValidator" ControlToValidate="Duration" ErrorMessage="Duration is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="DurationRecordControlCustomValidator" ControlToValidate="Duration" />
<BaseClasses:CustomValidator runat="server" id="DurationCustomValidator" ControlToValidate="Duration" />
</td></tr>
<tr><th><BaseClasses:Literal runat="server" id="RefStandardLabel" Text="Reference Standard" /></th><td>
<BaseClasses:FieldValueTextBox runat="server" id="RefStandard" FieldName="RefStandard" />
<BaseClasses:RequiredFieldValidator runat="server" id="RefStandardRequiredFieldValidator" ControlToValidate="RefStandard" ErrorMessage="Reference Standard is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="RefStandardTextBoxMaxLengthValidator" ControlToValidate="RefStandard" ErrorMessage="Reference Standard is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="RefStandardFieldValueValidator" ControlToValidate="RefStandard" ErrorMessage="Reference Standard is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="RefStandardRecordControlCustomValidator" ControlToValidate="RefStandard" />
<BaseClasses:CustomValidator runat="server" id="RefStandardCustomValidator" ControlToValidate="RefStandard" />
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
<BaseClasses:FieldValueTextBox runat="server" id="Recertification" FieldName="Recertification" />
<BaseClasses:RequiredFieldValidator runat="server" id="RecertificationRequiredFieldValidator" ControlToValidate="Recertification" ErrorMessage="Recertification is required." Text="*" />
<BaseClasses:TextBoxMaxLengthValidator runat="server" id="RecertificationTextBoxMaxLengthValidator" ControlToValidate="Recertification" ErrorMessage="Recertification is too long." Text="*" />
<BaseClasses:FieldValueValidator runat="server" id="RecertificationFieldValueValidator" ControlToValidate="Recertification" ErrorMessage="Recertification is not valid." Text="*" />
<BaseClasses:RecordControlCustomValidator runat="server" id="RecertificationRecordControlCustomValidator" ControlToValidate="Recertification" />
<BaseClasses:CustomValidator runat="server" id="RecertificationCustomValidator" ControlToValidate="Recertification" />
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
<div class="buttons">
<ValvaTo:ThemeButton runat="server" id="SaveButton" Button-Text="Save" Button-CommandName="Save" />
<ValvaTo:ThemeButton runat="server" id="CancelButton" Button-Text="Cancel" Button-CommandName="Cancel" Button-CausesValidation="false" />
</div>
</Rec:TrainingCourseRecordControl>
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
