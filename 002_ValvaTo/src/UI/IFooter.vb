Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
	Public Interface IFooter

		ReadOnly Property Copyright() As BaseClasses.Web.UI.WebControls.Literal

	End Interface
End Namespace
