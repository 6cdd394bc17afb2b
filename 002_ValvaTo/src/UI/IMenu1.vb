Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
	''' <summary>
	''' Same pattern as IMenu but with five entries and the vertical item types, pairing each plain
	''' IMenu_ItemVertical with a highlighted IMenu_Item_HighlightedVertical.
	''' </summary>
	Public Interface IMenu1

		ReadOnly Property Menu1MenuItem() As IMenu_ItemVertical

		ReadOnly Property Menu1MenuItemHilited() As IMenu_Item_HighlightedVertical

		ReadOnly Property Menu2MenuItem() As IMenu_ItemVertical

		ReadOnly Property Menu2MenuItemHilited() As IMenu_Item_HighlightedVertical

		ReadOnly Property Menu4MenuItem() As IMenu_ItemVertical

		ReadOnly Property Menu4MenuItemHilited() As IMenu_Item_HighlightedVertical

		ReadOnly Property Menu5MenuItem() As IMenu_ItemVertical

		ReadOnly Property Menu5MenuItemHilited() As IMenu_Item_HighlightedVertical

		''' <summary>
		''' Menu3 is declared after Menu5; declaration order has no effect on how a class implements
		''' the interface.
		''' </summary>
		ReadOnly Property Menu3MenuItem() As IMenu_ItemVertical

		ReadOnly Property Menu3MenuItemHilited() As IMenu_Item_HighlightedVertical

	End Interface
End Namespace
