Imports BaseClasses.Web

Namespace UI
''' <summary>
''' The link beside a drop-down that opens LargeListSelector.aspx in a new window on Table, with
''' Field as the value and DisplayField as the text; the selected row sets the drop-down named by
''' ControlToUpdate.
''' </summary>
Public Class FvLlsHyperLink
    Inherits System.Web.UI.WebControls.HyperLink

    Public Property ControlToUpdate As String
    Public Property Table As String
    Public Property Field As String
    Public Property DisplayField As String

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        Dim target As System.Web.UI.Control = Me.NamingContainer.FindControl(Me.ControlToUpdate)
        Dim url As String = Me.ResolveUrl("~/UI/LargeListSelector.aspx") & "?Table=" & HttpUtility.UrlEncode(Me.Table) & _
            "&Field=" & HttpUtility.UrlEncode(Me.Field) & "&DisplayField=" & HttpUtility.UrlEncode(Me.DisplayField) & _
            "&Target=" & HttpUtility.UrlEncode(target.UniqueID)
        Me.NavigateUrl = "javascript:void(window.open(" & AspxTextWriter.CreateJScriptStringLiteral(url) & ", '_blank', 'width=600,height=500,scrollbars=yes'))"
    End Sub
End Class

''' <summary>
''' The link beside a date box that opens the date selector in a new window; the picked date is
''' written into the box named by ControlToUpdate.
''' </summary>
Public Class FvDsHyperLink
    Inherits System.Web.UI.WebControls.HyperLink

    Public Property ControlToUpdate As String

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        Dim target As System.Web.UI.Control = Me.NamingContainer.FindControl(Me.ControlToUpdate)
        Dim url As String = Me.ResolveUrl("~/UI/DateSelector.aspx") & "?Target=" & HttpUtility.UrlEncode(target.ClientID)
        Me.NavigateUrl = "javascript:void(window.open(" & AspxTextWriter.CreateJScriptStringLiteral(url) & ", '_blank', 'width=300,height=280'))"
    End Sub
End Class
End Namespace
