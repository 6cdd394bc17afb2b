Imports BaseClasses.Utils
Imports BaseClasses.Web.UI.WebControls

Namespace UI.Controls.LargeListSelector
''' <summary>
''' The rows of the table that LargeListSelector.aspx lists; the page gives its table. Each row
''' shows the column named by the URL's Field and the one named by its DisplayField.
''' </summary>
Public Class ItemsTable
    Inherits ValvaTo.UI.BaseApplicationTableControl

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        AddHandler CType(MiscUtils.FindControlRecursively(Me, "ItemsTableRecordRepeater0"), RecordRepeater).ItemCreated, AddressOf Me.NameRowFields
    End Sub

    Private Sub NameRowFields(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs)
        CType(MiscUtils.FindControlRecursively(e.Item, "Value"), FieldValueLiteral).FieldName = Me.Page.Request.QueryString("Field")
        CType(MiscUtils.FindControlRecursively(e.Item, "Text"), FieldValueLiteral).FieldName = Me.Page.Request.QueryString("DisplayField")
    End Sub

End Class
End Namespace
