Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
	''' <summary>
	''' Two menu entries, each offered in two forms: a plain IMenu_Item and a highlighted
	''' IMenu_Item_Highlighted, both returned read-only.
	''' </summary>
	Public Interface IMenu

		ReadOnly Property Menu1MenuItem() As IMenu_Item

		ReadOnly Property Menu1MenuItemHilited() As IMenu_Item_Highlighted

		ReadOnly Property Menu2MenuItem() As IMenu_Item

		ReadOnly Property Menu2MenuItemHilited() As IMenu_Item_Highlighted

	End Interface
End Namespace
