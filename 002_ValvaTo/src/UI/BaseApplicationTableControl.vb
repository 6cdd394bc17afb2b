Namespace UI
''' <summary>
''' The base of every table control of the application. Anything added here reaches every table
''' control deriving from it.
''' </summary>
Public Class BaseApplicationTableControl
    Inherits BaseClasses.Web.UI.WebControls.TableControl

End Class
End Namespace
