' Provides two web controls for a training request list page: a table control and a record control
' used for each row. Every property finds its child control by ID with a recursive search at each
' access, then casts it to the declared type, so the IDs and types must match the markup. The
' table control finds the selected row through the base GetSelectedRecordComponent and casts it to
' the row control type. The row control then turns its record data into a TrainingRequestRecord.
' Both controls shadow Page to expose it as a BasePage.
#Region "Imports statements"

Option Strict Off
Imports Microsoft.VisualBasic
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Utils
Imports System
Imports System.ComponentModel
Imports System.Web.UI
Imports System.Web.UI.WebControls

#End Region

Namespace UI.Controls.ShowTrainingRequestTablePage

  ''' <summary>
  ''' Table-level control for the list. PersistChildren(true) keeps child controls as nested markup,
  ''' and the Designer attribute names the design-time designer.
  ''' </summary>
  <PersistChildren(true), ToolboxData("<{0}:TrainingRequestTableControl runat=server></{0}:TrainingRequestTableControl>"), Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design")> _
  Public Class TrainingRequestTableControl
    Inherits BaseApplicationTableControl

  #Region "Section 1: Do not modify this section."

    ''' <summary>
    ''' The only call here is AddSpecialEventHookUps, whose body is empty, so construction adds no
    ''' event wiring.
    ''' </summary>
    Public Sub New()
      AddSpecialEventHookUps
    End Sub

    Public Sub AddSpecialEventHookUps()

    End Sub

  ''' <summary>
  ''' Each access repeats the recursive search, and nothing is cached. If the control with this ID
  ''' is not an Image, the CType throws InvalidCastException.
  ''' </summary>
  Public ReadOnly Property TrainingRequestTableIcon() As BaseClasses.Web.UI.WebControls.Image
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestTableIcon"), BaseClasses.Web.UI.WebControls.Image)
    End Get
  End Property

  Public ReadOnly Property TrainingRequestTableTitle() As BaseClasses.Web.UI.WebControls.Literal
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestTableTitle"), BaseClasses.Web.UI.WebControls.Literal)
    End Get
  End Property

  ''' <summary>
  ''' Typed as a PagingControl even though the ID suggests a total-items display.
  ''' </summary>
  Public ReadOnly Property TrainingRequestTotalItems() As BaseClasses.Web.UI.WebControls.PagingControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestTotalItems"), BaseClasses.Web.UI.WebControls.PagingControl)
    End Get
  End Property

  Public ReadOnly Property TrainingRequestSearchArea() As BaseClasses.Web.UI.WebControls.SearchTextControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestSearchArea"), BaseClasses.Web.UI.WebControls.SearchTextControl)
    End Get
  End Property

  ''' <summary>
  ''' Cast to the IThemeButton interface, so any control with this ID that implements it will do.
  ''' </summary>
  Public ReadOnly Property TrainingRequestSearchButton() As ValvaTo.UI.IThemeButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestSearchButton"), ValvaTo.UI.IThemeButton)
    End Get
  End Property

  ''' <summary>
  ''' Filter-area label, typed as a Literal. The column header with the "1" suffix,
  ''' EmployeeNoLabel1, is a separate FieldSortControl.
  ''' </summary>
  Public ReadOnly Property EmployeeNoLabel() As BaseClasses.Web.UI.WebControls.Literal
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoLabel"), BaseClasses.Web.UI.WebControls.Literal)
    End Get
  End Property

  ''' <summary>
  ''' Filter control for the employee number, paired with EmployeeNoFilterDropDownList below.
  ''' </summary>
  Public ReadOnly Property EmployeeNoFilter() As BaseClasses.Web.UI.WebControls.FieldValueFilterControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoFilter"), BaseClasses.Web.UI.WebControls.FieldValueFilterControl)
    End Get
  End Property

  Public ReadOnly Property EmployeeNoFilterDropDownList() As BaseClasses.Web.UI.WebControls.DropDownList
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoFilterDropDownList"), BaseClasses.Web.UI.WebControls.DropDownList)
    End Get
  End Property

  ''' <summary>
  ''' Same pattern as the employee filter: a Literal label here and a FieldSortControl header at
  ''' CourseCodeLabel1.
  ''' </summary>
  Public ReadOnly Property CourseCodeLabel() As BaseClasses.Web.UI.WebControls.Literal
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), BaseClasses.Web.UI.WebControls.Literal)
    End Get
  End Property

  Public ReadOnly Property CourseCodeFilter() As BaseClasses.Web.UI.WebControls.FieldValueFilterControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeFilter"), BaseClasses.Web.UI.WebControls.FieldValueFilterControl)
    End Get
  End Property

  Public ReadOnly Property CourseCodeFilterDropDownList() As BaseClasses.Web.UI.WebControls.DropDownList
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeFilterDropDownList"), BaseClasses.Web.UI.WebControls.DropDownList)
    End Get
  End Property

  ''' <summary>
  ''' The new, edit, delete and export buttons are all cast to IThemeButton.
  ''' </summary>
  Public ReadOnly Property TrainingRequestNewButton() As ValvaTo.UI.IThemeButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestNewButton"), ValvaTo.UI.IThemeButton)
    End Get
  End Property

  Public ReadOnly Property TrainingRequestEditButton() As ValvaTo.UI.IThemeButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestEditButton"), ValvaTo.UI.IThemeButton)
    End Get
  End Property

  Public ReadOnly Property TrainingRequestDeleteButton() As ValvaTo.UI.IThemeButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestDeleteButton"), ValvaTo.UI.IThemeButton)
    End Get
  End Property

  Public ReadOnly Property TrainingRequestExportButton() As ValvaTo.UI.IThemeButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestExportButton"), ValvaTo.UI.IThemeButton)
    End Get
  End Property

  ''' <summary>
  ''' Cast to the IPagination interface rather than a concrete control type.
  ''' </summary>
  Public ReadOnly Property TrainingRequestPagination() As ValvaTo.UI.IPagination
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestPagination"), ValvaTo.UI.IPagination)
    End Get
  End Property

  ''' <summary>
  ''' Column header typed as FieldSortControl. Its ID differs from EmployeeNoLabel only by the "1"
  ''' suffix.
  ''' </summary>
  Public ReadOnly Property EmployeeNoLabel1() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNoLabel1"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property RequestDateLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "RequestDateLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property CourseCodeLabel1() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseCodeLabel1"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property InstructorLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "InstructorLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property TrainingTypeCodeLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingTypeCodeLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property ScheduledStartDateLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDateLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property ScheduledEndDateLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDateLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  Public ReadOnly Property BudgetCostLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "BudgetCostLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
    End Get
  End Property

  ''' <summary>
  ''' Typed as a plain Literal, unlike the FieldSortControl headers before it.
  ''' </summary>
  Public ReadOnly Property CourseNotesLabel() As BaseClasses.Web.UI.WebControls.Literal
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseNotesLabel"), BaseClasses.Web.UI.WebControls.Literal)
    End Get
  End Property

  #Region "Utility methods"

  ' Following methods may be used to retrieve Database records corresponding  
  '  to rows in this table-control. Note, the "Record" here is collection 
  ' of "Column Values" and is different from user-interface.

  Public Function GetSelectedRecord(readWrite As Boolean) As ValvaTo.Business.TrainingRequestRecord
    ' Returns Nothing when no row is selected; otherwise readWrite is passed on to the row
    ' control's GetRecord.
    Dim rc As TrainingRequestTableControlRecordControl = GetSelectedRecordControl
    If rc Is Nothing Then
      Return Nothing
    Else
      Return rc.GetRecord(readWrite)
    End If
  End Function

  Public Function GetSelectedRecordControl() As TrainingRequestTableControlRecordControl
    ' The cast assumes the selected record component is a
    ' TrainingRequestTableControlRecordControl; any other type throws InvalidCastException.
    Dim rc As BaseClasses.IRecordComponent = Me.GetSelectedRecordComponent
    If rc Is Nothing Then
      Return Nothing
    Else
      Return CType(rc, TrainingRequestTableControlRecordControl)
    End If
  End Function

  Public Function GetRecordControls() As TrainingRequestTableControlRecordControl()
    ' Collects the record components under this control and casts each one to the row control
    ' type.
    Dim _recordList As BaseClasses.IRecordComponent() = BaseClasses.Utils.MiscUtils.GetChildRecordComponents(Me)
    ' Sized by upper bound: three components give indices 0 to 2. With no components the bound is
    ' -1, which makes an empty array, and the loop does not run.
    Dim recordList(_recordList.Length - 1) As TrainingRequestTableControlRecordControl
    Dim i As Integer
    For i = 0 To _recordList.Length - 1
      recordList(i) = CType(_recordList(i), TrainingRequestTableControlRecordControl)
    Next i
    Return recordList
  End Function

  #End Region

  #End Region

  #Region "Section 2: There are customizations "

  #Region "Public Properties"

    ''' <summary>
    ''' Shadows rather than overrides, so code that reads Page through a base-class reference still
    ''' gets the base property. The cast throws if the hosting page is not a BasePage.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
      Get
        Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
      End Get
    End Property

  #End Region

  #Region "Private Methods"

  #End Region

  #Region "Event Handlers "

  #End Region

  #Region "Helper Methods"

  #End Region

  #End Region

  End Class

  ''' <summary>
  ''' Row-level control; one instance is expected per row and is cast back to this type by the table
  ''' control.
  ''' </summary>
  <PersistChildren(true), ToolboxData("<{0}:TrainingRequestTableControlRecordControl runat=server></{0}:TrainingRequestTableControlRecordControl>"), Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design")> _
  Public Class TrainingRequestTableControlRecordControl
    Inherits BaseApplicationRecordControl

  #Region "Section 1: Do not modify this section."

    ''' <summary>
    ''' As in the table control, the hook-up method is empty.
    ''' </summary>
    Public Sub New()
      AddSpecialEventHookUps
    End Sub

    Public Sub AddSpecialEventHookUps()

    End Sub

  ''' <summary>
  ''' The row's edit and view buttons are typed as ImageButton, unlike the IThemeButton buttons on
  ''' the table control.
  ''' </summary>
  Public ReadOnly Property TrainingRequestRecordRowEditButton() As BaseClasses.Web.UI.WebControls.ImageButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestRecordRowEditButton"), BaseClasses.Web.UI.WebControls.ImageButton)
    End Get
  End Property

  Public ReadOnly Property TrainingRequestRecordRowViewButton() As BaseClasses.Web.UI.WebControls.ImageButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestRecordRowViewButton"), BaseClasses.Web.UI.WebControls.ImageButton)
    End Get
  End Property

  ''' <summary>
  ''' Per-row radio button, typed as TableControlRadioButton.
  ''' </summary>
  Public ReadOnly Property TrainingRequestRecordRowSelection() As BaseClasses.Web.UI.WebControls.TableControlRadioButton
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingRequestRecordRowSelection"), BaseClasses.Web.UI.WebControls.TableControlRadioButton)
    End Get
  End Property

  ''' <summary>
  ''' The field values use the same IDs as the header sort controls, minus the "Label" suffix.
  ''' </summary>
  Public ReadOnly Property EmployeeNo() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "EmployeeNo"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property RequestDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "RequestDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property CourseCode() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseCode"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property Instructor() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "Instructor"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property TrainingTypeCode() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "TrainingTypeCode"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property ScheduledStartDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "ScheduledStartDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property ScheduledEndDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "ScheduledEndDate"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public ReadOnly Property BudgetCost() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "BudgetCost"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  ''' <summary>
  ''' Shown as a FieldValueLiteral, while its header CourseNotesLabel is a plain Literal.
  ''' </summary>
  Public ReadOnly Property CourseNotes() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
    Get
      Return CType(MiscUtils.FindControlRecursively(Me, "CourseNotes"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
    End Get
  End Property

  Public Function GetRecord(ByVal readWrite As Boolean) As ValvaTo.Business.TrainingRequestRecord

    ' readWrite goes unchanged to the base GetRecordData. A Nothing result is returned as Nothing,
    ' and any other record is cast to TrainingRequestRecord.
    Dim record As BaseClasses.IRecord = GetRecordData(readWrite)
    If record Is Nothing Then
      Return Nothing
    Else
      Return CType(record, ValvaTo.Business.TrainingRequestRecord)
    End If

  End Function

  #End Region

  #Region "Section 2: There are customizations "

  #Region "Public Properties"

    ''' <summary>
    ''' Same Shadows pattern as the table control.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
      Get
        Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
      End Get
    End Property

  #End Region

  #End Region

  End Class

End Namespace
