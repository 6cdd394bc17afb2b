Option Strict On
Option Explicit On


Namespace UI
Partial Public Class Footer

    '''<summary>
    '''_Copyright control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _Copyright As BaseClasses.Web.UI.WebControls.Literal
End Class
End Namespace
