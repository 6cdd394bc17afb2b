Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
	''' <summary>
	''' One read-only LinkButton, kept as its own type apart from the other three menu item
	''' interfaces.
	''' </summary>
	Public Interface IMenu_Item_HighlightedVertical

		ReadOnly Property Button() As BaseClasses.Web.UI.WebControls.LinkButton

	End Interface
End Namespace
