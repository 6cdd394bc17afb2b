' Header user control that exposes its logo Image through IHeader, so code holding only the
' interface can change the logo.
Option Strict On
Imports Microsoft.VisualBasic
Imports BaseClasses.Web.UI.WebControls

Namespace UI

Partial Class Header
  Inherits ValvaTo.UI.BaseApplicationUserControl
  Implements IHeader

#Region "Section 1: Do not modify this section."

  ''' <summary>
  ''' Content serialization makes the designer persist the image's own properties rather than the
  ''' reference itself.
  ''' </summary>
  <System.ComponentModel.Category("Behavior"), _
   System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), _
   System.ComponentModel.Bindable(True), _
   System.ComponentModel.DefaultValue(""), _
   System.ComponentModel.NotifyParentProperty(True)> _
  Public ReadOnly Property Logo() As BaseClasses.Web.UI.WebControls.Image Implements IHeader.Logo
    Get
      Return Me._Logo
    End Get
  End Property

#End Region


End Class

End Namespace
