Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
	''' <summary>
	''' Contract exposing one read-only Image control named Logo, so callers can reach it through
	''' the interface alone.
	''' </summary>
	Public Interface IHeader

		ReadOnly Property Logo() As BaseClasses.Web.UI.WebControls.Image

	End Interface
End Namespace
