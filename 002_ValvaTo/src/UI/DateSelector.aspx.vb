Imports BaseClasses.Web

Namespace UI
''' <summary>
''' The small date selector that an FvDsHyperLink opens: the picked day is written into the
''' opener's date box named by the URL's Target, and the window closes.
''' </summary>
Public Class DateSelector
    Inherits System.Web.UI.Page

    Protected WithEvents DateCalendar As System.Web.UI.WebControls.Calendar

    Private Sub DateCalendar_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DateCalendar.SelectionChanged
        Dim code As String = String.Format("window.opener.document.getElementById({0}).value = {1}; window.close();", _
            AspxTextWriter.CreateJScriptStringLiteral(Request.QueryString("Target")), _
            AspxTextWriter.CreateJScriptStringLiteral(DateCalendar.SelectedDate.ToShortDateString()))
        Me.ClientScript.RegisterStartupScript(GetType(String), "SelectDateScript", AspxTextWriter.CreateJScriptBlock(code))
    End Sub
End Class
End Namespace
