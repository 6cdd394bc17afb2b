Option Strict On
Imports BaseClasses

Namespace UI
''' <summary>
''' The menu of the header: the courses' list and the requests' list, the current page's item
''' highlighted. A click on an item goes to its page.
''' </summary>
Public Class Menu
    Inherits ValvaTo.UI.BaseApplicationUserControl
    Implements IMenu, IEventConsumer

    ''' <summary>
    ''' Each menu entry has a plain item and a highlighted item. OnPreRender makes exactly one of
    ''' each pair visible.
    ''' </summary>
    Protected _Menu1MenuItem As Menu_Item
    Protected _Menu1MenuItemHilited As Menu_Item_Highlighted
    Protected _Menu2MenuItem As Menu_Item
    Protected _Menu2MenuItemHilited As Menu_Item_Highlighted

    Public ReadOnly Property Menu1MenuItem() As IMenu_Item Implements IMenu.Menu1MenuItem
        Get
            Return Me._Menu1MenuItem
        End Get
    End Property

    Public ReadOnly Property Menu1MenuItemHilited() As IMenu_Item_Highlighted Implements IMenu.Menu1MenuItemHilited
        Get
            Return Me._Menu1MenuItemHilited
        End Get
    End Property

    Public ReadOnly Property Menu2MenuItem() As IMenu_Item Implements IMenu.Menu2MenuItem
        Get
            Return Me._Menu2MenuItem
        End Get
    End Property

    Public ReadOnly Property Menu2MenuItemHilited() As IMenu_Item_Highlighted Implements IMenu.Menu2MenuItemHilited
        Get
            Return Me._Menu2MenuItemHilited
        End Get
    End Property

    ''' <summary>
    ''' Reads RedirectURL on both plain items, so those items must be set before prerender.
    ''' </summary>
    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        ' Compares only the file name of the request path, ignoring case. For example,
        ' /a/UI/Page.aspx gives Page.aspx, so a RedirectURL that holds a folder or a query never
        ' matches.
        Dim page As String = IO.Path.GetFileName(Request.Path)
        Dim first As Boolean = String.Equals(page, Me._Menu1MenuItem.Button.RedirectURL, StringComparison.OrdinalIgnoreCase)
        Dim second As Boolean = String.Equals(page, Me._Menu2MenuItem.Button.RedirectURL, StringComparison.OrdinalIgnoreCase)
        ' If neither name matches, both plain items show and nothing is highlighted.
        Me._Menu1MenuItem.Visible = Not first
        Me._Menu1MenuItemHilited.Visible = first
        Me._Menu2MenuItem.Visible = Not second
        Me._Menu2MenuItemHilited.Visible = second
    End Sub

    ''' <summary>
    ''' Redirects to the event's RedirectUrl for every event type, which ends the current response.
    ''' </summary>
    Public Sub OnApplicationEvent(ByVal args As ApplicationEventArgs) Implements IEventConsumer.OnApplicationEvent
        Response.Redirect(args.RedirectUrl)
    End Sub
End Class
End Namespace
