Option Strict On
Imports Microsoft.VisualBasic
Imports BaseClasses.Web.UI.WebControls

Namespace UI

Partial Class Footer
  Inherits ValvaTo.UI.BaseApplicationUserControl
  Implements IFooter

#Region "Section 1: Do not modify this section."

  <System.ComponentModel.NotifyParentProperty(True), _
   System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), _
   System.ComponentModel.Bindable(True), _
   System.ComponentModel.DefaultValue(""), _
   System.ComponentModel.Category("Behavior")> _
  Public ReadOnly Property Copyright() As BaseClasses.Web.UI.WebControls.Literal Implements IFooter.Copyright
    Get
      ' Returns the backing field directly instead of searching the control tree by id.
      Return Me._Copyright
    End Get
  End Property

#End Region


End Class

End Namespace
