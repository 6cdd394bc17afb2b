' Gives typed access to the inputs, labels and validators of a training request form, and to the
' record behind it. Each property searches the child tree from this control with
' MiscUtils.FindControlRecursively for a fixed ID string on every read, then casts the match to
' the expected control type. The nine input fields share one layout: a label Literal, the input, a
' set of validators, a max-length validator for text boxes, and a hyperlink for drop-downs and
' date boxes. GetRecord returns the row the base class loads, typed as TrainingRequestRecord. Page
' returns the host page as a BasePage.
Imports System
Imports System.ComponentModel
Imports System.Web
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Utils
Imports BaseClasses.Web.UI.WebControls

Imports ValvaTo.Business
Imports ValvaTo.Business.Utils
Imports ValvaTo.UI

Namespace UI.Controls.AddTrainingRequestPage


	''' <summary>
	''' PersistChildren(True) keeps nested markup as child controls in the designer. ToolboxData
	''' sets the tag written when the control is dropped from the toolbox, with {0} replaced by the
	''' registered tag prefix.
	''' </summary>
	<System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
	 System.Web.UI.PersistChildren(True), _
	 System.Web.UI.ToolboxData("<{0}:TrainingRequestRecordControl runat=server></{0}:TrainingRequestRecordControl>")> _
	Public Class TrainingRequestRecordControl
		Inherits BaseApplicationRecordControl

		''' <summary>
		''' The default constructor
		''' </summary>
		Public Sub New() 
			' Hook-ups run inside the constructor, so any handler added in AddSpecialEventHookUps
			' is attached before this control takes part in any page lifecycle event. The method
			' is Public, so calling it again would attach any handlers it adds a second time.
			AddSpecialEventHookUps()
		End Sub 'New

		
		''' <summary>
		''' Add event handlers to event hooks.
		''' </summary>
		Public Sub AddSpecialEventHookUps() 
			
		End Sub 'AddSpecialEventHookUps

		''' <summary>
		''' No getter here caches its result; each read repeats the recursive search. Code that uses
		''' one control several times in a method should keep it in a local variable.
		''' </summary>
		Public ReadOnly Property TrainingRequestDialogIcon() As BaseClasses.Web.UI.WebControls.Image
			Get
				' The ID string must match the control's ID in markup exactly. CType passes
				' Nothing through unchanged, but throws InvalidCastException if a control with
				' this ID is found and is not an Image.
				return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestDialogIcon"), BaseClasses.Web.UI.WebControls.Image)
			End Get
		End Property
		
		''' <summary>
		''' The dialog title and the icon are the only controls here whose IDs do not belong to a
		''' record field group.
		''' </summary>
		Public ReadOnly Property TrainingRequestDialogTitle() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestDialogTitle"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property
		
		''' <summary>
		''' EmployeeNo, CourseCode and Instructor share one shape: a FieldValueDropDown, its
		''' validators and an FvLlsHyperLink. None of them has a TextBoxMaxLengthValidator getter,
		''' unlike the text-box fields.
		''' </summary>
		Public ReadOnly Property EmployeeNoLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		''' <summary>
		''' The property name equals the ID it searches for. Renaming the control in markup means
		''' changing the string here as well as any callers of this property.
		''' </summary>
		Public ReadOnly Property EmployeeNo() As BaseClasses.Web.UI.WebControls.FieldValueDropDown
			Get
				' The getter returns the drop-down control itself, so the chosen value is read or
				' set through that control's own members.
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNo"), BaseClasses.Web.UI.WebControls.FieldValueDropDown)
			End Get
		End Property
		
		''' <summary>
		''' Each validator getter is typed to one exact BaseClasses validator class. If markup swaps
		''' in a different validator type under the same ID, the getter throws on the cast instead
		''' of returning Nothing.
		''' </summary>
		Public ReadOnly Property EmployeeNoRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		''' <summary>
		''' Four validator getters appear for all nine input fields: required-field, field-value,
		''' record-control custom and plain custom. Every field therefore has the same four
		''' validator slots.
		''' </summary>
		Public ReadOnly Property EmployeeNoFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		''' <summary>
		''' The RecordControlCustomValidator and the CustomValidator of a field are separate
		''' controls with separate IDs. Enabling or disabling one leaves the other untouched.
		''' </summary>
		Public ReadOnly Property EmployeeNoRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property EmployeeNoCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		''' <summary>
		''' FvLlsHyperLink is written unqualified and resolved through one of the imported
		''' namespaces. It appears only beside the three drop-down fields.
		''' </summary>
		Public ReadOnly Property EmployeeNoFvLlsHyperLink() As FvLlsHyperLink
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoFvLlsHyperLink"), FvLlsHyperLink)
			End Get
		End Property
		
		''' <summary>
		''' RequestDate, ScheduledStartDate and ScheduledEndDate are FieldValueTextBox inputs, not
		''' drop-downs. Each of them carries both a max-length validator and an FvDsHyperLink, a
		''' pairing no other field has.
		''' </summary>
		Public ReadOnly Property RequestDateLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		Public ReadOnly Property RequestDate() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDate"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
			End Get
		End Property
		
		''' <summary>
		''' Validator getters return the validator control itself, so calling code can change a
		''' check for one field without affecting the same kind of check on other fields.
		''' </summary>
		Public ReadOnly Property RequestDateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		''' <summary>
		''' A TextBoxMaxLengthValidator getter exists for each of the six text-box fields
		''' (RequestDate, Location, both scheduled dates, BudgetCost, CourseNotes) and for no
		''' drop-down.
		''' </summary>
		Public ReadOnly Property RequestDateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
			End Get
		End Property
		
		Public ReadOnly Property RequestDateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property RequestDateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property RequestDateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		''' <summary>
		''' FvDsHyperLink getters exist only for the three date text boxes.
		''' </summary>
		Public ReadOnly Property RequestDateFvDsHyperLink() As FvDsHyperLink
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "RequestDateFvDsHyperLink"), FvDsHyperLink)
			End Get
		End Property
		
		Public ReadOnly Property CourseCodeLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		''' <summary>
		''' Because nothing is cached, if the child controls are rebuilt during a request, the next
		''' read of CourseCode returns the new instance rather than a stale one.
		''' </summary>
		Public ReadOnly Property CourseCode() As BaseClasses.Web.UI.WebControls.FieldValueDropDown
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCode"), BaseClasses.Web.UI.WebControls.FieldValueDropDown)
			End Get
		End Property
		
		Public ReadOnly Property CourseCodeRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		Public ReadOnly Property CourseCodeFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property CourseCodeRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property CourseCodeCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		''' <summary>
		''' Each hyperlink ID is the field ID with the link type appended. For example, "CourseCode"
		''' plus "FvLlsHyperLink" gives "CourseCodeFvLlsHyperLink".
		''' </summary>
		Public ReadOnly Property CourseCodeFvLlsHyperLink() As FvLlsHyperLink
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeFvLlsHyperLink"), FvLlsHyperLink)
			End Get
		End Property
		
		Public ReadOnly Property InstructorLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "InstructorLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		''' <summary>
		''' Instructor is the third drop-down. Like the others, it returns the control, not the
		''' selected instructor value.
		''' </summary>
		Public ReadOnly Property Instructor() As BaseClasses.Web.UI.WebControls.FieldValueDropDown
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "Instructor"), BaseClasses.Web.UI.WebControls.FieldValueDropDown)
			End Get
		End Property
		
		Public ReadOnly Property InstructorRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "InstructorRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		Public ReadOnly Property InstructorFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "InstructorFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property InstructorRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "InstructorRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property InstructorCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "InstructorCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		''' <summary>
		''' This is the last of the three FvLlsHyperLink getters; each drop-down group has exactly
		''' one.
		''' </summary>
		Public ReadOnly Property InstructorFvLlsHyperLink() As FvLlsHyperLink
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "InstructorFvLlsHyperLink"), FvLlsHyperLink)
			End Get
		End Property
		
		''' <summary>
		''' Location, BudgetCost and CourseNotes are the text-box fields with no companion hyperlink
		''' getter.
		''' </summary>
		Public ReadOnly Property LocationLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "LocationLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		Public ReadOnly Property Location() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "Location"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
			End Get
		End Property
		
		Public ReadOnly Property LocationRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "LocationRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		''' <summary>
		''' Validator IDs follow the rule field ID plus validator class name. For example,
		''' "Location" plus "TextBoxMaxLengthValidator" gives the ID searched here. New fields need
		''' IDs built the same way for matching getters to find them.
		''' </summary>
		Public ReadOnly Property LocationTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "LocationTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
			End Get
		End Property
		
		Public ReadOnly Property LocationFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "LocationFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property LocationRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "LocationRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property LocationCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "LocationCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		''' <summary>
		''' ScheduledStartDate and ScheduledEndDate have identical getter sets, and no member here
		''' links the two. Any check that the end is not before the start lies outside these
		''' properties.
		''' </summary>
		Public ReadOnly Property ScheduledStartDateLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		Public ReadOnly Property ScheduledStartDate() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDate"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledStartDateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledStartDateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledStartDateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledStartDateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property ScheduledStartDateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledStartDateFvDsHyperLink() As FvDsHyperLink
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateFvDsHyperLink"), FvDsHyperLink)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledEndDateLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		Public ReadOnly Property ScheduledEndDate() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDate"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledEndDateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledEndDateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledEndDateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledEndDateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property ScheduledEndDateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		Public ReadOnly Property ScheduledEndDateFvDsHyperLink() As FvDsHyperLink
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateFvDsHyperLink"), FvDsHyperLink)
			End Get
		End Property
		
		''' <summary>
		''' BudgetCost has the same seven controls as Location and CourseNotes: a label, a
		''' FieldValueTextBox and five validators, with no hyperlink.
		''' </summary>
		Public ReadOnly Property BudgetCostLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		Public ReadOnly Property BudgetCost() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCost"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
			End Get
		End Property
		
		Public ReadOnly Property BudgetCostRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		Public ReadOnly Property BudgetCostTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
			End Get
		End Property
		
		Public ReadOnly Property BudgetCostFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property BudgetCostRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property BudgetCostCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		''' <summary>
		''' CourseNotes is the last field group. After it, GetRecord and Page are the only members
		''' that return something other than a child found by ID.
		''' </summary>
		Public ReadOnly Property CourseNotesLabel() As BaseClasses.Web.UI.WebControls.Literal
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesLabel"), BaseClasses.Web.UI.WebControls.Literal)
			End Get
		End Property

		Public ReadOnly Property CourseNotes() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotes"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
			End Get
		End Property
		
		Public ReadOnly Property CourseNotesRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
			End Get
		End Property
		
		Public ReadOnly Property CourseNotesTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
			End Get
		End Property
		
		Public ReadOnly Property CourseNotesFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
			End Get
		End Property
		
		Public ReadOnly Property CourseNotesRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
			End Get
		End Property

		Public ReadOnly Property CourseNotesCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
			Get
				return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
			End Get
		End Property
		
		'Code for Master Table.  Overriding the existing
		'GetRecord function.
		'It now calls the base GetRecordData function.
		Public Shadows Function GetRecord(ByVal readWrite As Boolean) As TrainingRequestRecord

				' GetRecord is Shadows, not Overrides. Code holding this control through a
				' base-class reference calls the base GetRecord and never reaches this method.
				' readWrite is passed straight to the inherited GetRecordData, which decides
				' whether the returned record may be edited.
				Dim r As IRecord = GetRecordData(readWrite)

				' Check if the record is Nothing. This will happen if the Record is new or 
				' there is no data store corresponding to this fields values.
				If r Is Nothing Then
					' Callers must test the result for Nothing before reading fields. For example,
					' on a form for a new request, GetRecordData yields Nothing, so this returns
					' Nothing rather than an empty TrainingRequestRecord.
					Return Nothing
				End If
						
				' CType throws InvalidCastException if GetRecordData returns an IRecord of another
				' type. The base must therefore load TrainingRequestRecord objects for this to
				' succeed.
				Return CType(r, TrainingRequestRecord)
		End Function
		
		'Code for Master Table.
		'The Page property is shadowed to return the
		'page as a BasePage.

		Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
			Get
				' Shadows means this typed Page is seen only through a variable typed as this
				' class; a base-typed reference gets the ordinary Control.Page. The cast throws if
				' the host page is not a BasePage, and yields Nothing while the control is not yet
				' on a page.
				return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
			End Get
		End Property
				
	End Class ' Class

End Namespace 'Namespace
