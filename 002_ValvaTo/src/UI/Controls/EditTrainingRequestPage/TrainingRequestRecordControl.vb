' Gives typed access to the labels, value displays, input boxes, validators and links of a
' training-request editing panel, and returns the record bound to that panel as a
' TrainingRequestRecord. Each property keeps no reference: every read passes this control and a
' fixed ID string to MiscUtils.FindControlRecursively and casts whatever comes back. A control
' that is not found therefore shows up only when its property is read, and a control of a
' different type shows up as an InvalidCastException. Loading and saving the record are left to
' the base class, which GetRecord reaches through GetRecordData.
#Region "Imports statements"

Imports System.Data.Common
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports BaseClasses
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Utils
Imports ValvaTo.Business
Imports ValvaTo.Data
Imports BaseClasses.Web.UI

#End Region

Namespace UI.Controls.EditTrainingRequestPage

#Region "Section 2: The Record Control"

    ''' <summary>
    ''' PersistChildren(True) makes the designer keep nested markup as child controls, which the ID
    ''' lookups below depend on. ToolboxData gives the tag template, with {0} replaced by the
    ''' registered tag prefix, and the Designer attribute picks the framework's read/write designer.
    ''' </summary>
    <System.Web.UI.PersistChildren(True)> _
    <System.Web.UI.ToolboxData("<{0}:TrainingRequestRecordControl runat=server></{0}:TrainingRequestRecordControl>")> _
    <System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design")> _
    Public Class TrainingRequestRecordControl
        Inherits BaseApplicationRecordControl

        ''' <summary>
        ''' The constructor runs before the control is added to a page or receives its markup
        ''' children, so nothing it starts can rely on the child properties below or on Page.
        ''' </summary>
        Public Sub New()
            ' Called once for each new instance, so handlers added inside it are attached once per
            ' request rather than once per postback event.
            AddSpecialEventHookUps()
        End Sub

        ''' <summary>
        ''' As shown the body attaches nothing, so the constructor's call has no effect. It is
        ''' public, so a second call from elsewhere would run any future body twice.
        ''' </summary>
        Public Sub AddSpecialEventHookUps()
        End Sub

        ''' <summary>
        ''' Every property of this kind returns Nothing whenever the lookup yields Nothing, because
        ''' CType of Nothing to a reference type is Nothing. Callers should check for Nothing before
        ''' setting Visible, Text or similar members.
        ''' </summary>
        Public ReadOnly Property TrainingRequestDialogIcon() As BaseClasses.Web.UI.WebControls.Image
            Get
                ' The ID string here must match the ID in the page markup exactly. Renaming the
                ' property does not change the lookup, but renaming the markup ID without editing
                ' this string breaks it.
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestDialogIcon"), BaseClasses.Web.UI.WebControls.Image)
            End Get
        End Property

        ''' <summary>
        ''' The title is a Literal, so it renders text with no surrounding element of its own. Any
        ''' styling has to come from the markup around it.
        ''' </summary>
        Public ReadOnly Property TrainingRequestDialogTitle() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestDialogTitle"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' Each data field is paired with a separate Literal label that has the field name plus
        ''' "Label" as its ID. Both halves are looked up independently, so hiding a field means
        ''' hiding both.
        ''' </summary>
        Public ReadOnly Property EmployeeNoLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "EmployeeNoLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' EmployeeNo is a FieldValueLiteral rather than a text box or drop-down, so this panel
        ''' only shows the value. No validator for it is exposed here.
        ''' </summary>
        Public ReadOnly Property EmployeeNo() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "EmployeeNo"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
            End Get
        End Property

        ''' <summary>
        ''' Like the other labels, this is found again by a fresh tree search on each read, with no
        ''' caching between calls.
        ''' </summary>
        Public ReadOnly Property RequestDateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RequestDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' RequestDate, like EmployeeNo and CourseCode, is exposed only as a FieldValueLiteral, and
        ''' none of the three has a validator property in this class.
        ''' </summary>
        Public ReadOnly Property RequestDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RequestDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
            End Get
        End Property

        ''' <summary>
        ''' The label is fetched separately from the value literal below, so either one can be
        ''' missing from the markup without affecting the other's property.
        ''' </summary>
        Public ReadOnly Property CourseCodeLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' A read-only display of the course code, so no input for it is exposed in this class.
        ''' </summary>
        Public ReadOnly Property CourseCode() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCode"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
            End Get
        End Property

        ''' <summary>
        ''' The Instructor field starts the editable group. From here on, each input comes with its
        ''' own label and validator properties.
        ''' </summary>
        Public ReadOnly Property InstructorLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' Instructor is the only input exposed as a FieldValueDropDown; the other editable fields
        ''' are FieldValueTextBox controls.
        ''' </summary>
        Public ReadOnly Property Instructor() As BaseClasses.Web.UI.WebControls.FieldValueDropDown
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Instructor"), BaseClasses.Web.UI.WebControls.FieldValueDropDown)
            End Get
        End Property

        ''' <summary>
        ''' Each editable field has its own RequiredFieldValidator found by ID. Whether it is
        ''' enabled is decided by the markup or by code elsewhere, not by this property.
        ''' </summary>
        Public ReadOnly Property InstructorRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Instructor has four validator properties and no TextBoxMaxLengthValidator, matching its
        ''' drop-down input. Each text-box field has all five validator kinds.
        ''' </summary>
        Public ReadOnly Property InstructorFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' RecordControlCustomValidator and the plain CustomValidator below are separate controls
        ''' with separate IDs. Code that needs both must fetch both, and each fetch is its own
        ''' recursive search.
        ''' </summary>
        Public ReadOnly Property InstructorRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' If a control with this ID exists but is of a different validator class, CType throws
        ''' InvalidCastException here instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property InstructorCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' FvLlsHyperLink is written unqualified and resolves through the imported namespaces. It
        ''' is the only link of that type in this class, attached to the Instructor field.
        ''' </summary>
        Public ReadOnly Property InstructorFvLlsHyperLink() As FvLlsHyperLink
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorFvLlsHyperLink"), FvLlsHyperLink)
            End Get
        End Property

        ''' <summary>
        ''' Location and every field after it up to Approval2Date follow the same six-part pattern:
        ''' label, text box, required, max-length, field-value, record-custom and custom validators.
        ''' </summary>
        Public ReadOnly Property LocationLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueTextBox is used for the location, the dates, the budget cost, the notes and
        ''' the approval fields alike, so the type here says nothing about the data type.
        ''' </summary>
        Public ReadOnly Property Location() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Location"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' A failed lookup returns Nothing here just as for the input itself, so enabling or
        ''' disabling the requirement needs a Nothing check.
        ''' </summary>
        Public ReadOnly Property LocationRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' The max-length validator exists only for text-box fields; the drop-down field above has
        ''' none.
        ''' </summary>
        Public ReadOnly Property LocationTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' One FieldValueValidator per field, each found by the field ID followed by
        ''' "FieldValueValidator".
        ''' </summary>
        Public ReadOnly Property LocationFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Paired with LocationCustomValidator below; the two are separate controls and are fetched
        ''' by separate searches.
        ''' </summary>
        Public ReadOnly Property LocationRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Last of the five Location validator lookups; every read repeats the full recursive
        ''' search.
        ''' </summary>
        Public ReadOnly Property LocationCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Label for the scheduled start date, found independently of its text box.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' The start date is entered in a text box, so its value reaches this class as text. Any
        ''' conversion to a date is not done here.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDate() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDate"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the start date, fetched fresh on every read.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Dates entered as text also get a max-length validator, unlike the Instructor drop-down.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' Same per-field FieldValueValidator naming as the other inputs.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the start date, separate from the plain
        ''' CustomValidator that follows.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Looked up by its own ID, so removing it from the markup does not affect the other
        ''' start-date validators.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' FvDsHyperLink appears beside exactly four text boxes in this class: ScheduledStartDate,
        ''' ScheduledEndDate, Approval1Date and Approval2Date, all of them date fields.
        ''' </summary>
        Public ReadOnly Property ScheduledStartDateFvDsHyperLink() As FvDsHyperLink
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateFvDsHyperLink"), FvDsHyperLink)
            End Get
        End Property

        ''' <summary>
        ''' The end date repeats the start-date pattern, with its own label and its own set of five
        ''' validators.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' Both scheduled dates are separate text boxes. Nothing in this class compares one with
        ''' the other.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDate() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDate"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the end date, with no link to the start-date validators.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Max-length check for the end-date text box.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the end date, named by the same rule as the others.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the end date.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the end date, fetched separately.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Second of the four FvDsHyperLink properties, tied to the end-date text box by its ID
        ''' prefix.
        ''' </summary>
        Public ReadOnly Property ScheduledEndDateFvDsHyperLink() As FvDsHyperLink
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateFvDsHyperLink"), FvDsHyperLink)
            End Get
        End Property

        ''' <summary>
        ''' Label for the budget cost, looked up on its own.
        ''' </summary>
        Public ReadOnly Property BudgetCostLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' BudgetCost is a text box like the others, so the amount is held as text in this control
        ''' and this class does not parse it.
        ''' </summary>
        Public ReadOnly Property BudgetCost() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCost"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the budget cost.
        ''' </summary>
        Public ReadOnly Property BudgetCostRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' This validator limits only the length of the typed text, not the size of the amount.
        ''' </summary>
        Public ReadOnly Property BudgetCostTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the budget cost.
        ''' </summary>
        Public ReadOnly Property BudgetCostFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the budget cost.
        ''' </summary>
        Public ReadOnly Property BudgetCostRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the budget cost.
        ''' </summary>
        Public ReadOnly Property BudgetCostCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "BudgetCostCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Label for the course notes.
        ''' </summary>
        Public ReadOnly Property CourseNotesLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' CourseNotes is a single text-box property here; whether it renders as one line or many
        ''' is set in the markup.
        ''' </summary>
        Public ReadOnly Property CourseNotes() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotes"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the notes, found by the same naming rule.
        ''' </summary>
        Public ReadOnly Property CourseNotesRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Max-length check on the notes text.
        ''' </summary>
        Public ReadOnly Property CourseNotesTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the notes.
        ''' </summary>
        Public ReadOnly Property CourseNotesFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the notes.
        ''' </summary>
        Public ReadOnly Property CourseNotesRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the notes.
        ''' </summary>
        Public ReadOnly Property CourseNotesCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNotesCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Label for the first approval field. Approval1 and Approval2 each have a value box and a
        ''' date box, and each box has its own label.
        ''' </summary>
        Public ReadOnly Property Approval1Label() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1Label"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' The first approval value is a plain text box, not a drop-down, so any choice list has to
        ''' be enforced by its validators.
        ''' </summary>
        Public ReadOnly Property Approval1() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the first approval value.
        ''' </summary>
        Public ReadOnly Property Approval1RequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1RequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Max-length check for the first approval value.
        ''' </summary>
        Public ReadOnly Property Approval1TextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1TextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the first approval value.
        ''' </summary>
        Public ReadOnly Property Approval1FieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1FieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the first approval value.
        ''' </summary>
        Public ReadOnly Property Approval1RecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1RecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the first approval value.
        ''' </summary>
        Public ReadOnly Property Approval1CustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1CustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Label for the first approval date, separate from the approval value's label.
        ''' </summary>
        Public ReadOnly Property Approval1DateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' The approval date is its own text box, so code that sets the approval must fill both
        ''' Approval1 and Approval1Date.
        ''' </summary>
        Public ReadOnly Property Approval1Date() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1Date"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the first approval date.
        ''' </summary>
        Public ReadOnly Property Approval1DateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Max-length check for the first approval date.
        ''' </summary>
        Public ReadOnly Property Approval1DateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the first approval date.
        ''' </summary>
        Public ReadOnly Property Approval1DateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the first approval date.
        ''' </summary>
        Public ReadOnly Property Approval1DateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the first approval date.
        ''' </summary>
        Public ReadOnly Property Approval1DateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Third FvDsHyperLink, beside the first approval date.
        ''' </summary>
        Public ReadOnly Property Approval1DateFvDsHyperLink() As FvDsHyperLink
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval1DateFvDsHyperLink"), FvDsHyperLink)
            End Get
        End Property

        ''' <summary>
        ''' Approval2 mirrors Approval1 control for control, differing only in the ID prefix, so a
        ''' change to one group usually has to be repeated in the other.
        ''' </summary>
        Public ReadOnly Property Approval2Label() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2Label"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' Second approval value, a text box like the first.
        ''' </summary>
        Public ReadOnly Property Approval2() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the second approval value.
        ''' </summary>
        Public ReadOnly Property Approval2RequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2RequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Max-length check for the second approval value.
        ''' </summary>
        Public ReadOnly Property Approval2TextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2TextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the second approval value.
        ''' </summary>
        Public ReadOnly Property Approval2FieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2FieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the second approval value.
        ''' </summary>
        Public ReadOnly Property Approval2RecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2RecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the second approval value.
        ''' </summary>
        Public ReadOnly Property Approval2CustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2CustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Label for the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateLabel"), BaseClasses.Web.UI.WebControls.Literal)
            End Get
        End Property

        ''' <summary>
        ''' Second approval date text box, paired with Approval2 as Approval1Date is paired with
        ''' Approval1.
        ''' </summary>
        Public ReadOnly Property Approval2Date() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2Date"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
            End Get
        End Property

        ''' <summary>
        ''' Requirement check for the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
            End Get
        End Property

        ''' <summary>
        ''' Max-length check for the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
            End Get
        End Property

        ''' <summary>
        ''' FieldValueValidator for the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
            End Get
        End Property

        ''' <summary>
        ''' Record-level custom validator for the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Plain custom validator for the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
            End Get
        End Property

        ''' <summary>
        ''' Fourth and last FvDsHyperLink, beside the second approval date.
        ''' </summary>
        Public ReadOnly Property Approval2DateFvDsHyperLink() As FvDsHyperLink
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Approval2DateFvDsHyperLink"), FvDsHyperLink)
            End Get
        End Property

        ''' <summary>
        ''' readWrite is passed unchanged to the inherited GetRecordData, so its meaning is set
        ''' there. This function only narrows the result's type.
        ''' </summary>
        Public Function GetRecord(ByVal readWrite As Boolean) As ValvaTo.Business.TrainingRequestRecord
            ' Held as the general IRecord first so the Nothing case can be handled before any
            ' cast.
            Dim c As BaseClasses.IRecord = GetRecordData(readWrite)
            ' When no record is available, for example GetRecord(False) with nothing bound, the
            ' result is Nothing rather than an exception, so callers must test it.
            If c Is Nothing Then
                Return Nothing
            End If
            ' A record of any other class makes this CType throw InvalidCastException, so the base
            ' data source must produce TrainingRequestRecord objects.
            Return CType(c, ValvaTo.Business.TrainingRequestRecord)
        End Function

        ''' <summary>
        ''' Shadows hides the inherited Page only for code holding a TrainingRequestRecordControl
        ''' reference. Code typed as the base control still gets the untyped Page.
        ''' </summary>
        Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
            Get
                ' Before the control is added to a page, MyBase.Page is Nothing and so is this
                ' result. On a page that is not a BasePage, the cast throws InvalidCastException.
                Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
            End Get
        End Property

    End Class

#End Region

End Namespace
