Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
   ''' <summary>
   ''' Button control whose protected _Button field is exposed through IThemeButton, which is how
   ''' Pagination's page-size button and the selector page's search button are reached.
   ''' </summary>
   Public Class ThemeButton
         Inherits ValvaTo.UI.BaseApplicationUserControl
         Implements IThemeButton
      
      Protected _Button As BaseClasses.Web.UI.WebControls.LinkButton
      
      ''' <summary>
      ''' The getter returns _Button unchanged; the attributes only inform designers and data
      ''' binding.
      ''' </summary>
      <Bindable(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Category("Behavior"), NotifyParentProperty(true), DefaultValue("")> _
      Public ReadOnly Property Button() As BaseClasses.Web.UI.WebControls.LinkButton Implements IThemeButton.Button
         Get
            Return Me._Button
         End Get
      End Property
      
      
      ''' <summary>
      ''' Throws InvalidCastException if the active profile is not a DefaultProfile.
      ''' </summary>
      Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
          Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
      End Property
      
      ''' <summary>
      ''' The running application object must be ValvaTo.Global for this cast to succeed.
      ''' </summary>
      Protected ReadOnly Property ApplicationInstance() As ValvaTo.[Global]
        Get
          Return CType(Me.Context.ApplicationInstance, ValvaTo.[Global])
        End Get
      End Property
      
      
      
   End Class
End Namespace
