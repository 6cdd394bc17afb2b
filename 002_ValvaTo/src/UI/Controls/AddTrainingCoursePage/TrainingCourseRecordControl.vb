' Gives code-behind typed access to the controls inside a training-course record form: a dialog
' icon and title, and then a label, a text box and five validators for each of eight course
' fields. Each property looks up its control by an ID string at the moment it is read and casts it
' to the expected control type, so nothing is cached and a lookup only succeeds once the markup
' children exist. GetRecord narrows the base class's record data to a TrainingCourseRecord, and
' Page narrows the hosting page to BasePage. The constructor's hookup call is the only code that
' runs at creation time.
Imports Resources

Namespace UI.Controls.AddTrainingCoursePage

  ''' <summary>
  ''' ToolboxData supplies the markup inserted when the control is dropped from the designer
  ''' toolbox, with {0} replaced by the registered tag prefix. PersistChildren(True) tells the
  ''' designer to save nested content as child controls. The Designer attribute only affects
  ''' design-time behaviour and plays no part at run time.
  ''' </summary>
  <System.Web.UI.ToolboxData("<{0}:TrainingCourseRecordControl runat=server></{0}:TrainingCourseRecordControl>"), _
   System.Web.UI.PersistChildren(True), _
   System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design")> _
  Public Class TrainingCourseRecordControl
    Inherits BaseApplicationRecordControl

    ''' <summary>
    ''' Runs when the control object is created, which is before the page adds it to the control
    ''' tree or builds its children.
    ''' </summary>
    Public Sub New()
      AddSpecialEventHookUps()
    End Sub

	''' <summary>
	''' A handler attached here is in place from construction onward. Because this runs inside the
	''' constructor, code added here cannot rely on the lookup properties below, since the controls
	''' they search for do not exist yet.
	''' </summary>
	Public Sub AddSpecialEventHookUps()
	End Sub

    ''' <summary>
    ''' Every property below follows one pattern: search for the control by a literal ID, then CType
    ''' the result. If the search yields Nothing, CType passes Nothing through and the caller gets
    ''' Nothing. If a control with that ID has a different type, CType throws InvalidCastException.
    ''' </summary>
    Public ReadOnly Property TrainingCourseDialogIcon() As BaseClasses.Web.UI.WebControls.Image
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseDialogIcon"), BaseClasses.Web.UI.WebControls.Image)
      End Get
    End Property

    ''' <summary>
    ''' Returned as a Literal, so this property exposes the text of the dialog heading rather than a
    ''' labelled input.
    ''' </summary>
    Public ReadOnly Property TrainingCourseDialogTitle() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseDialogTitle"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    ''' <summary>
    ''' First of eight per-field groups, each made of a label literal, an editable text box and five
    ''' validators whose IDs use the field name as prefix. Renaming a field's ID in markup means
    ''' changing all seven literals of its group here, or the affected properties stop finding their
    ''' controls.
    ''' </summary>
    Public ReadOnly Property CourseCodeLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    ''' <summary>
    ''' The search is repeated on every read. For example, code that reads CourseCode.Text three
    ''' times and CourseCode.Enabled once in one request performs four lookups, so keep the result
    ''' in a local variable when that matters.
    ''' </summary>
    Public ReadOnly Property CourseCode() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCode"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    ''' <summary>
    ''' The validator properties only hand back the validator objects. The checks themselves run
    ''' inside those validator controls, and this class adds no validation logic of its own.
    ''' </summary>
    Public ReadOnly Property CourseCodeRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    ''' <summary>
    ''' Whatever length this validator enforces comes from its own settings, not from anything in
    ''' this class.
    ''' </summary>
    Public ReadOnly Property CourseCodeTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property CourseCodeFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    ''' <summary>
    ''' RecordControlCustomValidator and CustomValidator are separate types with separate casts. If
    ''' their IDs were swapped in markup, both properties would throw InvalidCastException.
    ''' </summary>
    Public ReadOnly Property CourseCodeRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property CourseCodeCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Course name group, laid out the same way as the course code group: label, text box, then the
    ''' five validators in the same order.
    ''' </summary>
    Public ReadOnly Property CourseNameLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    ''' <summary>
    ''' Like every text box here, this is a FieldValueTextBox, so a markup control with this ID that
    ''' is a plain TextBox fails the cast.
    ''' </summary>
    Public ReadOnly Property CourseName() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseName"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property CourseNameRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property CourseNameTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property CourseNameFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property CourseNameRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property CourseNameCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Course type code group. Its controls are looked up by ID exactly as in the groups above.
    ''' </summary>
    Public ReadOnly Property CourseTypeCodeLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    ''' <summary>
    ''' This is a free-text FieldValueTextBox lookup; nothing in this class ties the entered code to
    ''' any list of allowed values.
    ''' </summary>
    Public ReadOnly Property CourseTypeCode() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCode"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property CourseTypeCodeRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property CourseTypeCodeTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property CourseTypeCodeFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property CourseTypeCodeRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property CourseTypeCodeCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Duration group, with the same seven-control pattern.
    ''' </summary>
    Public ReadOnly Property DurationLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    ''' <summary>
    ''' The value comes back as the text box control, so any conversion of the entered duration to a
    ''' number happens outside this property.
    ''' </summary>
    Public ReadOnly Property Duration() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Duration"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property DurationRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property DurationTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property DurationFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property DurationRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property DurationCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Reference standard group, with the same seven-control pattern.
    ''' </summary>
    Public ReadOnly Property RefStandardLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    Public ReadOnly Property RefStandard() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandard"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property RefStandardRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property RefStandardTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property RefStandardFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property RefStandardRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property RefStandardCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Training goals group, with the same seven-control pattern.
    ''' </summary>
    Public ReadOnly Property TrainingGoalsLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    Public ReadOnly Property TrainingGoals() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoals"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property TrainingGoalsRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property TrainingGoalsTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property TrainingGoalsFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property TrainingGoalsRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property TrainingGoalsCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Recertification group, with the same seven-control pattern.
    ''' </summary>
    Public ReadOnly Property RecertificationLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    Public ReadOnly Property Recertification() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Recertification"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property RecertificationRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property RecertificationTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property RecertificationFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property RecertificationRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property RecertificationCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Explanations group, the last of the eight per-field groups.
    ''' </summary>
    Public ReadOnly Property ExplanationsLabel() As BaseClasses.Web.UI.WebControls.Literal
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsLabel"), BaseClasses.Web.UI.WebControls.Literal)
      End Get
    End Property

    Public ReadOnly Property Explanations() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Explanations"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
      End Get
    End Property

    Public ReadOnly Property ExplanationsRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
      End Get
    End Property

    Public ReadOnly Property ExplanationsTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
      End Get
    End Property

    Public ReadOnly Property ExplanationsFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
      Get
        ' As with the other FieldValueValidator lookups, only the object is returned; its rule
        ' lives in the validator's own configuration.
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
      End Get
    End Property

    Public ReadOnly Property ExplanationsRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
      End Get
    End Property

    Public ReadOnly Property ExplanationsCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
      Get
        Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
      End Get
    End Property

    ''' <summary>
    ''' Delegates to the inherited GetRecordData with the same readWrite flag and only narrows the
    ''' type of the result.
    ''' </summary>
    Public Function GetRecord(ByVal readWrite As Boolean) As ValvaTo.Business.TrainingCourseRecord
      Dim c As BaseClasses.IRecord = GetRecordData(readWrite)
      ' When no record data is available, the method returns Nothing before any cast takes place.
      If c Is Nothing Then
        Return Nothing
      End If
      ' A record of some other IRecord type makes CType throw InvalidCastException rather than
      ' return Nothing.
      Return CType(c, ValvaTo.Business.TrainingCourseRecord)
    End Function

    ''' <summary>
    ''' Shadows hides the inherited Page only for callers typed as this class, while code holding a
    ''' base-class or Control reference still gets the base property. Before the control is on a
    ''' page, MyBase.Page is Nothing, and so is the result. A hosting page that does not derive from
    ''' BasePage makes the CType throw.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
      Get
        Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
      End Get
    End Property

  End Class
 
End Namespace
