Option Strict On
Option Explicit On


Namespace UI
Partial Public Class Header

    '''<summary>
    '''_Logo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected _Logo As BaseClasses.Web.UI.WebControls.Image
End Class
End Namespace
