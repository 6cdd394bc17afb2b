Namespace UI
Partial Public Class Pagination

    '''<summary>
    '''_FirstPage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _FirstPage As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_FirstButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _FirstButton As Global.BaseClasses.Web.UI.WebControls.ImageButton

    '''<summary>
    '''_PreviousPage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PreviousPage As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_PreviousButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PreviousButton As Global.BaseClasses.Web.UI.WebControls.ImageButton

    '''<summary>
    '''_CurrentPage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _CurrentPage As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_CurrentPageLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _CurrentPageLabel As Global.BaseClasses.Web.UI.WebControls.Label

    '''<summary>
    '''_TotalPages control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _TotalPages As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_TotalPagesLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _TotalPagesLabel As Global.BaseClasses.Web.UI.WebControls.Label

    '''<summary>
    '''_NextPage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _NextPage As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_NextButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _NextButton As Global.BaseClasses.Web.UI.WebControls.ImageButton

    '''<summary>
    '''_LastPage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _LastPage As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_LastButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _LastButton As Global.BaseClasses.Web.UI.WebControls.ImageButton

    '''<summary>
    '''_PageSize control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PageSize As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_PageSizeTextBox control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PageSizeTextBox As Global.BaseClasses.Web.UI.WebControls.TextBox

    '''<summary>
    '''_PageSizeTextBoxRequiredFieldValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PageSizeTextBoxRequiredFieldValidator As Global.BaseClasses.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''_PageSizeTextBoxNumberValidator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PageSizeTextBoxNumberValidator As Global.BaseClasses.Web.UI.WebControls.NumberValidator

    '''<summary>
    '''_PageSizeButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _PageSizeButton As Global.ValvaTo.UI.ThemeButton

    '''<summary>
    '''_TotalItems control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _TotalItems As Global.BaseClasses.Web.UI.WebControls.PagingControl

    '''<summary>
    '''_TotalItemsLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _TotalItemsLabel As Global.BaseClasses.Web.UI.WebControls.Label

End Class
End Namespace
