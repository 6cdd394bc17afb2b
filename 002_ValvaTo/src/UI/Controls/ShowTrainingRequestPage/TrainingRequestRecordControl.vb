' Gives the ShowTrainingRequest record view typed access to its child controls and to the record
' it shows. Each shortcut property looks up a child by its fixed ID with a recursive search
' starting at this control, then casts it to the expected web control type. Renaming an ID in the
' markup therefore needs the same change here. GetRecord wraps the base record lookup and narrows
' its result to a TrainingRequestRecord. The Page property narrows the hosting page in the same
' way.
Option Strict Off
Imports Microsoft.VisualBasic
Imports BaseClasses.Web.UI.WebControls
Imports System
Imports System.ComponentModel
Imports System.Web.UI

Imports ValvaTo.Business

Namespace UI.Controls.ShowTrainingRequestPage

''' <summary>
''' The user control implments the Record UI for the TrainingRequest record.  This is used in ShowTrainingRequest page. 
''' </summary>
<ToolboxData("<{0}:TrainingRequestRecordControl runat=server></{0}:TrainingRequestRecordControl>"), _
  Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
  PersistChildren(true)> _
Public Class TrainingRequestRecordControl
    Inherits BaseApplicationRecordControl

	''' <summary>
	''' Wires the special handlers once per instance, during construction, before the control is
	''' placed in any page.
	''' </summary>
	Public Sub New()
		AddSpecialEventHookUps()
	End Sub

#Region "Event Handlers"

	''' <summary>
	''' Extra event handlers beyond the base class wiring go here. As written it attaches none, so
	''' the constructor's call adds nothing.
	''' </summary>
	Public Sub AddSpecialEventHookUps()

	End Sub

#End Region

#Region "Shortcut Properties"

	''' <summary>
	''' The search runs again on every read and nothing is cached, so reading the property in a loop
	''' repeats the tree walk. Keep the result in a local variable when it is needed many times.
	''' </summary>
	Public ReadOnly Property TrainingRequestDialogIcon() As BaseClasses.Web.UI.WebControls.Image
    	Get
			' CType passes Nothing through unchanged. It throws InvalidCastException if a control
			' with this ID exists but is not an Image.
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestDialogIcon"), BaseClasses.Web.UI.WebControls.Image)
    	End Get
	End Property

	Public ReadOnly Property TrainingRequestDialogTitle() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestDialogTitle"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property EmployeeNoLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "EmployeeNoLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	''' <summary>
	''' Value controls are FieldValueLiteral, while the matching Label properties return plain
	''' Literal captions. Each cast must match the control type declared in the markup.
	''' </summary>
	Public ReadOnly Property EmployeeNo() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "EmployeeNo"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property RequestDateLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RequestDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property RequestDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RequestDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property CourseCodeLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	''' <summary>
	''' The ID string is the only link to the markup, so the compiler cannot catch a misspelt or
	''' renamed ID in any of these lookups.
	''' </summary>
	Public ReadOnly Property CourseCode() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCode"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property InstructorLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property Instructor() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Instructor"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property LocationLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property Location() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Location"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property ScheduledStartDateLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property ScheduledStartDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			' Dates are shown through a FieldValueLiteral, so any formatting comes from that
			' control and the markup. This class applies none.
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property ScheduledEndDateLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property ScheduledEndDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property BudgetCostLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	''' <summary>
	''' BudgetCost has no conversion here either. The property only finds and casts the control, and
	''' leaves display of the value to that control.
	''' </summary>
	Public ReadOnly Property BudgetCost() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCost"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property CourseNotesLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	''' <summary>
	''' CourseNotes is the only editable field in this control, a FieldValueTextBox. Every other
	''' value property returns a display-only FieldValueLiteral.
	''' </summary>
	Public ReadOnly Property CourseNotes() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotes"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
    	End Get
	End Property

	''' <summary>
	''' This property and the next four return the validators tied to CourseNotes. Each is found by
	''' its own ID, so validation can be inspected or adjusted from code.
	''' </summary>
	Public ReadOnly Property CourseNotesRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
    	End Get
	End Property

	Public ReadOnly Property CourseNotesTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
    	End Get
	End Property

	Public ReadOnly Property CourseNotesFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
    	End Get
	End Property

	''' <summary>
	''' A RecordControlCustomValidator and a plain CustomValidator both exist for CourseNotes. They
	''' are told apart only by their IDs and cast types.
	''' </summary>
	Public ReadOnly Property CourseNotesRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
    	End Get
	End Property

	Public ReadOnly Property CourseNotesCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
    	End Get
	End Property

	''' <summary>
	''' Approval1 and Approval2 follow the same four-property pattern: a label, a value, a date
	''' label and a date, repeated once per approval step.
	''' </summary>
	Public ReadOnly Property Approval1Label() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1Label"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property Approval1() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property Approval1DateLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property Approval1Date() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1Date"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property Approval2Label() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2Label"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property Approval2() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	Public ReadOnly Property Approval2DateLabel() As BaseClasses.Web.UI.WebControls.Literal
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateLabel"), BaseClasses.Web.UI.WebControls.Literal)
    	End Get
	End Property

	Public ReadOnly Property Approval2Date() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    	Get
			Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2Date"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    	End Get
	End Property

	''' <summary>
	''' Returns the record behind this control as a TrainingRequestRecord, or Nothing when
	''' GetRecordData yields none. readWrite is passed straight through to that base lookup.
	''' </summary>
	Public Function GetRecord(ByVal readWrite As Boolean) As TrainingRequestRecord

		Dim ds As BaseClasses.IRecord = Me.GetRecordData(readWrite)
		If ds Is Nothing Then
			Return Nothing
		Else
			' Throws InvalidCastException if the base returns a record of another type, since
			' CType does not return Nothing on a mismatch as TryCast would.
			Return CType(ds, TrainingRequestRecord)
		End If

	End Function

#End Region


#Region "Helper Properties"

	' Wrapper to convert the Page type to BaseClasses.Web.UI.BasePage.

	Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
		Get
			' Shadows hides the base Page only for calls made through this class's type. Code that
			' holds the control as a base type still gets the untyped Page. CType throws if the
			' host page is not a BaseClasses BasePage.
			Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
		End Get
	End Property

#End Region

End Class

End Namespace
