Option Strict On
Option Explicit On

Imports ValvaTo.Business

Namespace UI.Controls.ShowTrainingCourseTablePage


    '''<summary>
    '''TrainingCourseTableControlRecordControl class.
    '''</summary>
    '''<remarks>
    '''This class provides the form for rendering a single record (TrainingCourseTableControlRecordControl).
    '''
    '''This class is referenced by the ShowTrainingCourseTablePage.aspx page.
    '''</remarks>
    <System.Web.UI.PersistChildren(True), _
     System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
     System.Web.UI.ToolboxData("<{0}:TrainingCourseTableControlRecordControl runat=server></{0}:TrainingCourseTableControlRecordControl>")> _
    Public Class TrainingCourseTableControlRecordControl
      Inherits ValvaTo.UI.BaseApplicationRecordControl

      Public Sub New()
        MyBase.New()
        Me.AddSpecialEventHookUps()
      End Sub

      '''<summary>
      '''AddSpecialEventHookUps method.
      '''</summary>

      Public Sub AddSpecialEventHookUps()
      End Sub

      '''<summary>
      ''' Refers to the ImageButton control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseRecordRowViewButton() As BaseClasses.Web.UI.WebControls.ImageButton
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseRecordRowViewButton"), BaseClasses.Web.UI.WebControls.ImageButton)
        End Get
      End Property

      '''<summary>
      ''' Refers to the TableControlRadioButton control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseRecordRowSelection() As BaseClasses.Web.UI.WebControls.TableControlRadioButton
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseRecordRowSelection"), BaseClasses.Web.UI.WebControls.TableControlRadioButton)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseCode() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCode"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseName() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseName"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseTypeCode() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCode"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property Duration() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Duration"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property RefStandard() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandard"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueTextBox control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoals() As BaseClasses.Web.UI.WebControls.FieldValueTextBox
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoals"), BaseClasses.Web.UI.WebControls.FieldValueTextBox)
        End Get
      End Property

      '''<summary>
      ''' Refers to the RequiredFieldValidator control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoalsRequiredFieldValidator() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsRequiredFieldValidator"), BaseClasses.Web.UI.WebControls.RequiredFieldValidator)
        End Get
      End Property

      '''<summary>
      ''' Refers to the TextBoxMaxLengthValidator control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoalsTextBoxMaxLengthValidator() As BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsTextBoxMaxLengthValidator"), BaseClasses.Web.UI.WebControls.TextBoxMaxLengthValidator)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueValidator control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoalsFieldValueValidator() As BaseClasses.Web.UI.WebControls.FieldValueValidator
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsFieldValueValidator"), BaseClasses.Web.UI.WebControls.FieldValueValidator)
        End Get
      End Property

      '''<summary>
      ''' Refers to the RecordControlCustomValidator control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoalsRecordControlCustomValidator() As BaseClasses.Web.UI.WebControls.RecordControlCustomValidator
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsRecordControlCustomValidator"), BaseClasses.Web.UI.WebControls.RecordControlCustomValidator)
        End Get
      End Property

      '''<summary>
      ''' Refers to the CustomValidator control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoalsCustomValidator() As BaseClasses.Web.UI.WebControls.CustomValidator
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsCustomValidator"), BaseClasses.Web.UI.WebControls.CustomValidator)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property Explanations() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Explanations"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueLiteral control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property Recertification() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Recertification"), BaseClasses.Web.UI.WebControls.FieldValueLiteral)
        End Get
      End Property

      '''<summary>
      ''' Refers to the current Record of data on the Page.                     
      ''' This is the record that is currently being edited on the Page.        
      ''' It will be Nothing if there is no record being edited.                
      ''' </summary>
      Public Shadows Function GetRecord(ByVal readWrite As Boolean) As TrainingCourseRecord

        Return CType(Me.GetRecordData(readWrite), TrainingCourseRecord)

      End Function

      '''<summary>
      '''Refers to the Page of the Control.
      '''</summary>
      Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
        Get
          Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
        End Get
      End Property

    End Class

    '''<summary>
    '''TrainingCourseTableControl class.
    '''</summary>
    '''<remarks>
    '''This class provides the form for rendering multiple records DbRecord (TrainingCourseTableControlRecordControl)
    '''
    '''This class is referenced by the ShowTrainingCourseTablePage.aspx page.
    '''</remarks>
    <System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
     System.Web.UI.PersistChildren(True), _
     System.Web.UI.ToolboxData("<{0}:TrainingCourseTableControl runat=server></{0}:TrainingCourseTableControl>")> _
    Public Class TrainingCourseTableControl
      Inherits ValvaTo.UI.BaseApplicationTableControl

      Public Sub New()
        MyBase.New()
        Me.AddSpecialEventHookUps()
      End Sub

      '''<summary>
      '''AddSpecialEventHookUps method.
      '''</summary>

      Public Sub AddSpecialEventHookUps()
      End Sub

      '''<summary>
      ''' Refers to the Image control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseTableIcon() As BaseClasses.Web.UI.WebControls.Image
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseTableIcon"), BaseClasses.Web.UI.WebControls.Image)
        End Get
      End Property

      '''<summary>
      ''' Refers to the Literal control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseTableTitle() As BaseClasses.Web.UI.WebControls.Literal
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseTableTitle"), BaseClasses.Web.UI.WebControls.Literal)
        End Get
      End Property

      '''<summary>
      ''' Refers to the PagingControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseTotalItems() As BaseClasses.Web.UI.WebControls.PagingControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseTotalItems"), BaseClasses.Web.UI.WebControls.PagingControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the SearchTextControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseSearchArea() As BaseClasses.Web.UI.WebControls.SearchTextControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseSearchArea"), BaseClasses.Web.UI.WebControls.SearchTextControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the ThemeButton control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseSearchButton() As IThemeButton
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseSearchButton"), IThemeButton)
        End Get
      End Property

      '''<summary>
      ''' Refers to the Literal control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseNameLabel() As BaseClasses.Web.UI.WebControls.Literal
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameLabel"), BaseClasses.Web.UI.WebControls.Literal)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueFilterControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseNameFilter() As BaseClasses.Web.UI.WebControls.FieldValueFilterControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameFilter"), BaseClasses.Web.UI.WebControls.FieldValueFilterControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the DropDownList control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseNameFilterDropDownList() As BaseClasses.Web.UI.WebControls.DropDownList
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameFilterDropDownList"), BaseClasses.Web.UI.WebControls.DropDownList)
        End Get
      End Property

      '''<summary>
      ''' Refers to the ThemeButton control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCourseExportButton() As IThemeButton
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCourseExportButton"), IThemeButton)
        End Get
      End Property

      '''<summary>
      ''' Refers to the Pagination control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingCoursePagination() As IPagination
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingCoursePagination"), IPagination)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldSortControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseCodeLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseCodeLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldSortControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseNameLabel1() As BaseClasses.Web.UI.WebControls.FieldSortControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseNameLabel1"), BaseClasses.Web.UI.WebControls.FieldSortControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldSortControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseTypeCodeLabel1() As BaseClasses.Web.UI.WebControls.FieldSortControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCodeLabel1"), BaseClasses.Web.UI.WebControls.FieldSortControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldValueFilterControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseTypeCode1Filter() As BaseClasses.Web.UI.WebControls.FieldValueFilterControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCode1Filter"), BaseClasses.Web.UI.WebControls.FieldValueFilterControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the DropDownList control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property CourseTypeCode1FilterDropDownList() As BaseClasses.Web.UI.WebControls.DropDownList
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "CourseTypeCode1FilterDropDownList"), BaseClasses.Web.UI.WebControls.DropDownList)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldSortControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property DurationLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "DurationLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldSortControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property RefStandardLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RefStandardLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the Literal control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property TrainingGoalsLabel() As BaseClasses.Web.UI.WebControls.Literal
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingGoalsLabel"), BaseClasses.Web.UI.WebControls.Literal)
        End Get
      End Property

      '''<summary>
      ''' Refers to the Literal control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property ExplanationsLabel() As BaseClasses.Web.UI.WebControls.Literal
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ExplanationsLabel"), BaseClasses.Web.UI.WebControls.Literal)
        End Get
      End Property

      '''<summary>
      ''' Refers to the FieldSortControl control with the specified id. 
      '''</summary>
      Public Shadows ReadOnly Property RecertificationLabel() As BaseClasses.Web.UI.WebControls.FieldSortControl
        Get
          Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RecertificationLabel"), BaseClasses.Web.UI.WebControls.FieldSortControl)
        End Get
      End Property

      '''<summary>
      ''' Refers to the current selected Record of data on the Page.                     
      ''' This is the record that is currently selected of data in TrainingCourseTableControlRow.        
      ''' It will be Nothing if there is no record being edited.                
      ''' </summary>
      Public Shadows Function GetSelectedRecord(readWrite As Boolean) As TrainingCourseRecord
        Dim rc As TrainingCourseTableControlRecordControl = Me.GetSelectedRecordControl()
        If rc Is Nothing Then
          Return Nothing
        End If

        Return rc.GetRecord(readWrite)

      End Function

      '''<summary>
      ''' Refers to the current selected Record Control of data on the Page.                     
      ''' This is the record control that is currently selected of data in TrainingCourseTableControlRow.        
      ''' It will be Nothing if there is no record control selected.                
      ''' </summary>
      Public Shadows Function GetSelectedRecordControl() As ValvaTo.UI.Controls.ShowTrainingCourseTablePage.TrainingCourseTableControlRecordControl
        Return CType(Me.GetSelectedRecordComponent(), TrainingCourseTableControlRecordControl)
      End Function

      '''<summary>
      ''' Gets the RecordControls associated with each record.                     
      ''' It will return an empty array (size = 0) if there are no items.                
      ''' </summary>
      Public Shadows Function GetRecordControls() As ValvaTo.UI.Controls.ShowTrainingCourseTablePage.TrainingCourseTableControlRecordControl()
        Dim _recCtls As BaseClasses.IRecordComponent() = BaseClasses.Utils.MiscUtils.GetChildRecordComponents(Me)
        Dim _aspCtls(_recCtls.Length - 1) As ValvaTo.UI.Controls.ShowTrainingCourseTablePage.TrainingCourseTableControlRecordControl
        
        Dim i As Integer = 0
        Do While i < _recCtls.Length
          _aspCtls(i) = CType(_recCtls(i), TrainingCourseTableControlRecordControl)
          i = i + 1
        Loop
        Return _aspCtls

      End Function

      '''<summary>
      '''Refers to the Page of the Control.
      '''</summary>
      Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
        Get
          Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
        End Get
      End Property

    End Class

End Namespace
