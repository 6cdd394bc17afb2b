' Row control for one training request: its properties find each field literal by ID on every
' read, and GetRecord turns the row's inherited record data into a TrainingRequestRecord. The
' table control's GetSelectedRecord calls GetRecord on the selected row, so the readWrite flag
' passes through unchanged.
Option Strict On
Imports Microsoft.VisualBasic
Imports BaseClasses.Web.UI.WebControls
Imports System
Imports ValvaTo.Business
Imports ValvaTo.Data

Namespace UI.Controls.ShowTrainingCoursePage

<System.ComponentModel.Designer("System.Web.UI.Design.ReadWriteControlDesigner, System.Design"), _
 System.Web.UI.ToolboxData("<{0}:TrainingRequestTableControlRecordControl runat=server></{0}:TrainingRequestTableControlRecordControl>"), _
 System.Web.UI.PersistChildren(True)> _
Public Class TrainingRequestTableControlRecordControl
        Inherits ValvaTo.UI.BaseApplicationRecordControl

        Public Sub New()
            AddSpecialEventHookUps()
        End Sub

        Public Sub AddSpecialEventHookUps()
        End Sub

        Public ReadOnly Property EmployeeNo() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                ' Searched recursively by ID on each access, with no caching; the other field
                ' properties repeat this pattern with their own IDs.
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "EmployeeNo"), FieldValueLiteral)
            End Get
        End Property

        Public ReadOnly Property RequestDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "RequestDate"), FieldValueLiteral)
            End Get
        End Property

        Public ReadOnly Property Instructor() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Instructor"), FieldValueLiteral)
            End Get
        End Property

        Public ReadOnly Property Location() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "Location"), FieldValueLiteral)
            End Get
        End Property

        Public ReadOnly Property ScheduledStartDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledStartDate"), FieldValueLiteral)
            End Get
        End Property

        Public ReadOnly Property ScheduledEndDate() As BaseClasses.Web.UI.WebControls.FieldValueLiteral
            Get
                Return CType(BaseClasses.Utils.MiscUtils.FindControlRecursively(Me, "ScheduledEndDate"), FieldValueLiteral)
            End Get
        End Property

        ''' <summary>
        ''' Shadows the inherited GetRecord so callers get the concrete record type; the base
        ''' version stays reachable through a base-typed reference.
        ''' </summary>
        Public Shadows Function GetRecord(ByVal readWrite As Boolean) As ValvaTo.Business.TrainingRequestRecord
            Dim r As BaseClasses.IRecord = Me.GetRecordData(readWrite)
            ' A Nothing from GetRecordData is returned as Nothing before any cast is tried.
            If r Is Nothing Then
                Return Nothing
            Else
                ' Throws InvalidCastException if the row's data is some other IRecord
                ' implementation.
                Return CType(r, ValvaTo.Business.TrainingRequestRecord)
            End If
        End Function

    ''' <summary>
    ''' Gives the same typed Page view as the table control; the cast throws if the hosting page is
    ''' not a BasePage.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As BaseClasses.Web.UI.BasePage
        Get
            Return CType(MyBase.Page, BaseClasses.Web.UI.BasePage)
        End Get
    End Property

End Class

End Namespace
