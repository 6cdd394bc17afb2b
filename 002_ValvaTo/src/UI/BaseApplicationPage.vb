' On a page's first request, but not on postbacks, binds the whole page's data once as it loads.
Option Strict On
Imports BaseClasses
Imports BaseClasses.Web.UI.WebControls

Namespace UI

Public Class BaseApplicationPage
	Inherits BaseClasses.Web.UI.BasePage

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		If Not MyBase.IsPostBack Then
			Me.DataBind()
		End If

	End Sub


End Class

End Namespace
