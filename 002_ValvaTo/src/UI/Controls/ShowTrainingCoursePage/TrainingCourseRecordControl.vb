Option Strict On
Imports BaseClasses.Web.UI.WebControls

Namespace UI.Controls.ShowTrainingCoursePage

''' <summary>
''' Shows one training course; the table of its training requests lies inside it.
''' </summary>
Public Class TrainingCourseRecordControl
        Inherits ValvaTo.UI.BaseApplicationRecordControl

        Public Function GetRecord(ByVal readWrite As Boolean) As ValvaTo.Business.TrainingCourseRecord
            Dim r As BaseClasses.IRecord = Me.GetRecordData(readWrite)
            If r Is Nothing Then
                Return Nothing
            End If
            Return CType(r, ValvaTo.Business.TrainingCourseRecord)
        End Function

End Class

End Namespace
