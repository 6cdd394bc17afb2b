' Code-behind for the training request edit page, split into two partial declarations;
' implementing IRequiresSessionState gives the page read-write session access.
Option Strict On
Imports ValvaTo.Business
Imports BaseClasses.Web.UI.WebControls

Namespace UI
    
  Partial Public Class EditTrainingRequestPage
    Inherits ValvaTo.UI.BaseApplicationPage
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Section 1: Do not modify this section."

    Public Sub New()
      MyBase.New()
      Me.AddSpecialEventHookUps()
    End Sub

    ''' <summary>
    ''' Empty, so construction wires no extra event handlers.
    ''' </summary>
    Public Sub AddSpecialEventHookUps()
    End Sub

#End Region

  End Class

''
' Code-behind class for the EditTrainingRequestPage.aspx page.
'
Partial Class EditTrainingRequestPage
  Inherits ValvaTo.UI.BaseApplicationPage
End Class

End Namespace
