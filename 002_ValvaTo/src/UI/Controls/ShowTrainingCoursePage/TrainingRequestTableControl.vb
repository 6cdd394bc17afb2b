' Table control for training request rows: read-only properties locate the header and column-label
' controls by ID, and typed helpers return the row controls beneath it. GetSelectedRecord asks for
' the selected row control and then calls that row's GetRecord, so the result is a
' TrainingRequestRecord or Nothing. GetRecordControls and Page cast inherited results to the
' concrete row and page types.
Option Strict On
Imports Microsoft.VisualBasic
Imports BaseClasses.Web.UI.WebControls
Imports System
Imports ValvaTo.Business
Imports ValvaTo.Data

Namespace UI.Controls.ShowTrainingCoursePage

<System.Web.UI.ToolboxData("<{0}:TrainingRequestTableControl runat=server></{0}:TrainingRequestTableControl>"), _
 System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
 System.Web.UI.PersistChildren(True)> _
Public Class TrainingRequestTableControl
        Inherits ValvaTo.UI.BaseApplicationTableControl

        Public Sub New()
            ' Runs during construction; the method body is empty, so no extra handlers are
            ' attached.
            AddSpecialEventHookUps()
        End Sub

        Public Sub AddSpecialEventHookUps()
        End Sub

        Public ReadOnly Property TrainingRequestTableIcon() As BaseClasses.Web.UI.WebControls.Image
            Get
                ' Each read runs a fresh recursive search by ID beneath this control and nothing
                ' is cached, so reading it inside a loop repeats the search. The other control
                ' properties work the same way.
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestTableIcon"), Image)
            End Get
        End Property

        Public ReadOnly Property TrainingRequestTableTitle() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestTableTitle"), Literal)
            End Get
        End Property

        Public ReadOnly Property TrainingRequestTotalItems() As BaseClasses.Web.UI.WebControls.PagingControl
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "TrainingRequestTotalItems"), PagingControl)
            End Get
        End Property
        Public ReadOnly Property EmployeeNoLabel1() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "EmployeeNoLabel1"), Literal)
            End Get
        End Property
        Public ReadOnly Property RequestDateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RequestDateLabel"), Literal)
            End Get
        End Property
        Public ReadOnly Property InstructorLabel1() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "InstructorLabel1"), Literal)
            End Get
        End Property
        Public ReadOnly Property LocationLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "LocationLabel"), Literal)
            End Get
        End Property
        Public ReadOnly Property ScheduledStartDateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDateLabel"), Literal)
            End Get
        End Property
        Public ReadOnly Property ScheduledEndDateLabel() As BaseClasses.Web.UI.WebControls.Literal
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDateLabel"), Literal)
            End Get
        End Property
        ''' <summary>
        ''' Gives the inherited selection lookup a typed result; readWrite is passed straight to the
        ''' row's GetRecord.
        ''' </summary>
        Public Overloads Function GetSelectedRecord(ByVal readWrite As Boolean) As ValvaTo.Business.TrainingRequestRecord
            Dim rc As TrainingRequestTableControlRecordControl = GetSelectedRecordControl()
            ' When no row is selected the method returns Nothing rather than throwing, so callers
            ' must check for it.
            If rc Is Nothing Then
                Return Nothing
            Else
                Return rc.GetRecord(readWrite)
            End If
        End Function

        Public Overloads Function GetSelectedRecordControl() As TrainingRequestTableControlRecordControl
            ' CType throws InvalidCastException if the selected component is of another type; a
            ' Nothing component stays Nothing.
            Return CType(Me.GetSelectedRecordComponent(), TrainingRequestTableControlRecordControl)
        End Function

        Public Overloads Function GetRecordControls() As TrainingRequestTableControlRecordControl()
            ' Collects the child record components; each one must be a
            ' TrainingRequestTableControlRecordControl, or the cast in the loop throws
            ' InvalidCastException.
            Dim coll As BaseClasses.IRecordComponent() = BaseClasses.Utils.MiscUtils.GetChildRecordComponents(Me)
            ' An upper bound of Length - 1 gives exactly Length elements. With no rows the bound
            ' is -1, which yields an empty array and skips the loop.
            Dim recControls(coll.Length - 1) As TrainingRequestTableControlRecordControl
            Dim i As Int32
            For i = 0 To coll.Length - 1
                recControls(i) = CType(coll(i), TrainingRequestTableControlRecordControl)
            Next i
            Return recControls
        End Function

    ''' <summary>
    ''' Shadows hides the inherited Page only when the control is accessed through this type. The
    ''' cast throws InvalidCastException if the hosting page does not derive from BasePage.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
        Get
            Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
        End Get
    End Property

End Class

End Namespace
