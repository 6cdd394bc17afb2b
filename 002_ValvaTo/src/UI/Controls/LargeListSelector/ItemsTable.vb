Namespace UI.Controls.LargeListSelector
''' <summary>
''' The rows of the table that LargeListSelector.aspx lists; the page gives its table.
''' </summary>
Public Class ItemsTable
    Inherits ValvaTo.UI.BaseApplicationTableControl

End Class
End Namespace
