Namespace UI
''' <summary>
''' The base of every record control of the application. Anything added here reaches every record
''' control deriving from it.
''' </summary>
Public Class BaseApplicationRecordControl
    Inherits BaseClasses.Web.UI.WebControls.RecordControl

End Class
End Namespace
