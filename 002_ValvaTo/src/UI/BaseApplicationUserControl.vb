' Declares a user control base class that adds nothing to BaseUserControl.
Imports System.Web

Imports ValvaTo.Business.Utils

Namespace UI
Public Class BaseApplicationUserControl
    Inherits BaseClasses.Web.UI.BaseUserControl
    
End Class
End Namespace
