Option Strict On
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Web.UI.WebControls

Namespace UI
   ''' <summary>
   ''' Highlighted menu entry whose protected _Button field is returned by the Button property to
   ''' satisfy IMenu_Item_Highlighted.
   ''' </summary>
   Public Class Menu_Item_Highlighted
         Inherits ValvaTo.UI.BaseApplicationUserControl
         Implements IMenu_Item_Highlighted
      
      Protected _Button As BaseClasses.Web.UI.WebControls.LinkButton
      
      
      ''' <summary>
      ''' Casting Context.Profile throws InvalidCastException when it is not a DefaultProfile.
      ''' </summary>
      Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
          Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
      End Property
      
      ''' <summary>
      ''' The cast succeeds only when the running application object is ValvaTo.Global.
      ''' </summary>
      Protected ReadOnly Property ApplicationInstance() As ValvaTo.[Global]
        Get
          Return CType(Me.Context.ApplicationInstance, ValvaTo.[Global])
        End Get
      End Property
      
      ''' <summary>
      ''' Declared after the helper properties here, unlike the sibling classes; member order does
      ''' not affect the implementation, and the getter returns Nothing until _Button is assigned.
      ''' </summary>
      <DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Category("Behavior"), NotifyParentProperty(true), DefaultValue(""), Bindable(true)> _
      Public ReadOnly Property Button() As BaseClasses.Web.UI.WebControls.LinkButton Implements IMenu_Item_Highlighted.Button
         Get
            Return Me._Button
         End Get
      End Property
      
      
      
   End Class
End Namespace
