' Exposes one training course record through an ASP.NET user control and gives typed access to the
' controls declared in that control's markup. Each read-only property searches the control tree
' below this instance by a fixed ID string on every call and casts the match to the expected
' control type. For each course field there is a label, an input control and a group of
' validators, all reached the same way. GetRecord passes through the base class's record lookup
' and narrows the result to TrainingCourseRecord. Page narrows the hosting page to BasePage the
' same way.
#Region "Imports statements"

Option Strict On
Imports Microsoft.VisualBasic
Imports BaseClasses.Web.UI.WebControls
Imports System
Imports System.Web.UI
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Utils

Imports ValvaTo.Business
Imports ValvaTo.Data

#End Region
  
Namespace UI.Controls.EditTrainingCoursePage

#Region "Section 1: Do not modify this section."

''' <summary>
''' PersistChildren(True) makes designers keep child controls as nested markup inside the tag,
''' ReadWriteControlDesigner gives the control an editable design surface, and ToolboxData supplies
''' the tag dropped from the toolbox, with {0} replaced by the registered tag prefix.
''' </summary>
<System.Web.UI.PersistChildren(True), _
 System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
 System.Web.UI.ToolboxData("<{0}:TrainingCourseRecordControl runat=server></{0}:TrainingCourseRecordControl>")> _
Public Class TrainingCourseRecordControl
  Inherits BaseApplicationRecordControl
  
  ''' <summary>
  ''' Calls the hook-up method once per instance, at construction, so anything added there is in
  ''' place before the control enters the page lifecycle.
  ''' </summary>
  Public Sub New()
    AddSpecialEventHookUps()
  End Sub
  
  ''' <summary>
  ''' Has no statements, so constructing the control does nothing beyond what the base class does.
  ''' </summary>
  Public Sub AddSpecialEventHookUps()
  End Sub

#Region "Helper Properties"

  ''' <summary>
  ''' Every property in this region follows the same pattern with no caching, so each access repeats
  ''' the recursive tree walk. Code that reads one control many times can store it in a local first.
  ''' If the search yields Nothing, CType passes Nothing through. A control found under this ID but
  ''' of another type makes the cast throw InvalidCastException.
  ''' </summary>
  Public ReadOnly Property TrainingCourseDialogIcon() As Image
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseDialogIcon"), Image)
    End Get
  End Property
  
  ''' <summary>
  ''' Returned as a Literal, so whatever text is assigned is written into the page as it stands, not
  ''' wrapped in a label element.
  ''' </summary>
  Public ReadOnly Property TrainingCourseDialogTitle() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseDialogTitle"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Each field repeats one layout: a Literal label, the input control, then validators of the
  ''' types RequiredFieldValidator, FieldValueValidator, RecordControlCustomValidator and
  ''' CustomValidator, plus a TextBoxMaxLengthValidator for text inputs.
  ''' </summary>
  Public ReadOnly Property CourseCodeLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' The ID string here must equal the control ID in the markup. A rename on only one side still
  ''' compiles and shows up only at run time.
  ''' </summary>
  Public ReadOnly Property CourseCode() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCode"), FieldValueTextBox)
    End Get
  End Property
  
  ''' <summary>
  ''' Looked up by its own ID, so it is reached through this property and not through the CourseCode
  ''' input above.
  ''' </summary>
  Public ReadOnly Property CourseCodeRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  ''' <summary>
  ''' Only the text-box fields have one of these, since the length limit applies to typed text.
  ''' </summary>
  Public ReadOnly Property CourseCodeTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  ''' <summary>
  ''' Typed as FieldValueValidator, distinct from the required and max-length validators for the
  ''' same field.
  ''' </summary>
  Public ReadOnly Property CourseCodeFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  ''' <summary>
  ''' RecordControlCustomValidator is a separate type from the plain CustomValidator that follows,
  ''' and the two are found by different IDs.
  ''' </summary>
  Public ReadOnly Property CourseCodeRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  ''' <summary>
  ''' Plain CustomValidator, so any server-side check attached to it lives outside these properties.
  ''' </summary>
  Public ReadOnly Property CourseCodeCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseNameLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseNameLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Same lookup pattern as CourseCode. Only the ID string and the field it reaches differ.
  ''' </summary>
  Public ReadOnly Property CourseName() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseName"), FieldValueTextBox)
    End Get
  End Property
  
  Public ReadOnly Property CourseNameRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseNameRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseNameTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseNameTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseNameFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseNameFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseNameRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseNameRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseNameCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseNameCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseTypeCodeLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' The only input in this control typed as FieldValueDropDown. Its validator group therefore has
  ''' no TextBoxMaxLengthValidator, and code that loops over the fields cannot assume that every
  ''' field has one.
  ''' </summary>
  Public ReadOnly Property CourseTypeCode() As FieldValueDropDown
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCode"), FieldValueDropDown)
    End Get
  End Property
  
  ''' <summary>
  ''' With a drop-down the required check applies to the selected item rather than typed text.
  ''' </summary>
  Public ReadOnly Property CourseTypeCodeRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseTypeCodeFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseTypeCodeRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property CourseTypeCodeCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property DurationLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "DurationLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Returned as a text box, so any conversion of the entered duration to a number happens outside
  ''' these properties.
  ''' </summary>
  Public ReadOnly Property Duration() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "Duration"), FieldValueTextBox)
    End Get
  End Property
  
  Public ReadOnly Property DurationRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "DurationRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property DurationTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "DurationTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  Public ReadOnly Property DurationFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "DurationFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property DurationRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "DurationRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property DurationCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "DurationCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property RefStandardLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandardLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Text input with the full set of five validators, like the other FieldValueTextBox fields.
  ''' </summary>
  Public ReadOnly Property RefStandard() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandard"), FieldValueTextBox)
    End Get
  End Property
  
  Public ReadOnly Property RefStandardRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandardRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property RefStandardTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandardTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  Public ReadOnly Property RefStandardFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandardFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property RefStandardRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandardRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property RefStandardCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RefStandardCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property TrainingGoalsLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Like every other property here, it yields Nothing when the search yields Nothing. Callers that
  ''' set values directly should check the result before use.
  ''' </summary>
  Public ReadOnly Property TrainingGoals() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoals"), FieldValueTextBox)
    End Get
  End Property
  
  Public ReadOnly Property TrainingGoalsRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property TrainingGoalsTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  Public ReadOnly Property TrainingGoalsFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property TrainingGoalsRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property TrainingGoalsCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property RecertificationLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RecertificationLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Looked up under the ID Recertification. A second control with the same ID deeper in the tree
  ''' could be matched instead, depending on the search order of FindControlRecursively.
  ''' </summary>
  Public ReadOnly Property Recertification() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "Recertification"), FieldValueTextBox)
    End Get
  End Property
  
  Public ReadOnly Property RecertificationRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RecertificationRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property RecertificationTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RecertificationTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  Public ReadOnly Property RecertificationFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RecertificationFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property RecertificationRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RecertificationRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property RecertificationCustomValidator() As CustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "RecertificationCustomValidator"), CustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property ExplanationsLabel() As Literal
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsLabel"), Literal)
    End Get
  End Property
  
  ''' <summary>
  ''' Last input in this control. The validators that follow complete the final field group.
  ''' </summary>
  Public ReadOnly Property Explanations() As FieldValueTextBox
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "Explanations"), FieldValueTextBox)
    End Get
  End Property
  
  Public ReadOnly Property ExplanationsRequiredFieldValidator() As RequiredFieldValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsRequiredFieldValidator"), RequiredFieldValidator)
    End Get
  End Property
  
  Public ReadOnly Property ExplanationsTextBoxMaxLengthValidator() As TextBoxMaxLengthValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsTextBoxMaxLengthValidator"), TextBoxMaxLengthValidator)
    End Get
  End Property
  
  Public ReadOnly Property ExplanationsFieldValueValidator() As FieldValueValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsFieldValueValidator"), FieldValueValidator)
    End Get
  End Property
  
  Public ReadOnly Property ExplanationsRecordControlCustomValidator() As RecordControlCustomValidator
    Get
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsRecordControlCustomValidator"), RecordControlCustomValidator)
    End Get
  End Property
  
  Public ReadOnly Property ExplanationsCustomValidator() As CustomValidator
    Get
      ' Closes the helper region. Adding a field means adding a matching block of properties whose
      ' ID strings agree with the new markup controls.
      Return CType(Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsCustomValidator"), CustomValidator)
    End Get
  End Property

#End Region
  
#Region "Control methods."

'
' Returns the TrainingCourseRecord instance that this user control is bound to.
'
Public Shadows Function GetRecord(ByVal readWrite As Boolean) As TrainingCourseRecord
  ' Passes the readWrite flag unchanged to GetRecordData and only narrows the result. Because the
  ' function is declared Shadows, a call made through a base-class reference reaches the base
  ' member, not this typed version.
  Dim record As IRecord = GetRecordData(readWrite)
  ' When there is no record, the method returns Nothing before the cast, so callers must handle
  ' Nothing as a normal result.
  If record Is Nothing Then
    Return Nothing
  End If
  ' A record of any other IRecord type makes this cast throw InvalidCastException instead of
  ' returning Nothing.
  Return CType(record, TrainingCourseRecord)
End Function

'
' Returns the Page as a BasePage.
'
Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
  Get
    ' Shadows hides the inherited Page only for callers typed as this class. The cast returns
    ' Nothing while MyBase.Page is Nothing, for example before the control is added to a page, and
    ' throws if the hosting page does not derive from BasePage.
    Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
  End Get
End Property

#End Region

End Class

#End Region

End Namespace
