' Exposes the child controls of a paging bar through the IPagination interface, so code that holds
' only an IPagination can reach them without knowing this user control's concrete type. The
' controls come in groups. First, previous, next and last navigation each pair a PagingControl
' with an ImageButton. Current page, total pages and total items each pair a PagingControl with a
' Label. Page size pairs a PagingControl with a TextBox, two validators and an IThemeButton. Every
' IPagination getter returns its field as is, with no lookup, creation or null check, so callers
' see whatever the field holds when they read it.
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Web.UI.WebControls

Namespace UI
Partial Public Class Pagination
    Inherits BaseApplicationUserControl
    Implements IPagination

#Region "Control Properties"
    ''' <summary>
    ''' These attributes only affect design-time tools. Content visibility makes the designer
    ''' serialize the child control's own properties rather than a reference. NotifyParentProperty
    ''' makes edits in the property grid refresh this control. DefaultValue("") and
    ''' Category("Behavior") drive how the grid shows the property. The same attribute set repeats
    ''' on every IPagination property below.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [FirstPage]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.FirstPage
        Get
            ' The property is tied to IPagination.FirstPage by its Implements clause, not by its
            ' name. Renaming the property keeps the binding, but changing the clause or the return
            ' type breaks the interface contract.
            Return Me._FirstPage
        End Get
    End Property

    ''' <summary>
    ''' Pairs with FirstPage: the ImageButton is the clickable image, and both objects are exposed
    ''' so callers can reach each part on its own.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [FirstButton]() As BaseClasses.Web.UI.WebControls.ImageButton Implements IPagination.FirstButton
        Get
            Return Me._FirstButton
        End Get
    End Property

    ''' <summary>
    ''' Nothing here checks whether the bar is already on the first page, so any enabling or
    ''' disabling of backward navigation has to happen in the code that uses these members.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PreviousPage]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.PreviousPage
        Get
            Return Me._PreviousPage
        End Get
    End Property

    ''' <summary>
    ''' Same shape as FirstButton. It is the BaseClasses ImageButton, not the System.Web one, as the
    ''' fully qualified return type shows.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PreviousButton]() As BaseClasses.Web.UI.WebControls.ImageButton Implements IPagination.PreviousButton
        Get
            Return Me._PreviousButton
        End Get
    End Property

    ''' <summary>
    ''' The current page is split across a PagingControl and a separate Label. This getter returns
    ''' only the PagingControl, so showing the page number means going through CurrentPageLabel.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [CurrentPage]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.CurrentPage
        Get
            Return Me._CurrentPage
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [CurrentPageLabel]() As BaseClasses.Web.UI.WebControls.Label Implements IPagination.CurrentPageLabel
        Get
            ' The Label is returned by reference, so text a caller assigns to it changes the same
            ' instance that the page renders.
            Return Me._CurrentPageLabel
        End Get
    End Property

    ''' <summary>
    ''' TotalPages follows the same control-plus-label shape as CurrentPage. No count is computed in
    ''' this class.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [TotalPages]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.TotalPages
        Get
            Return Me._TotalPages
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [TotalPagesLabel]() As BaseClasses.Web.UI.WebControls.Label Implements IPagination.TotalPagesLabel
        Get
            Return Me._TotalPagesLabel
        End Get
    End Property

    ''' <summary>
    ''' Mirrors PreviousPage for forward movement. No bound against TotalPages is enforced here.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [NextPage]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.NextPage
        Get
            Return Me._NextPage
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [NextButton]() As BaseClasses.Web.UI.WebControls.ImageButton Implements IPagination.NextButton
        Get
            Return Me._NextButton
        End Get
    End Property

    ''' <summary>
    ''' LastPage and LastButton complete the navigation set in the same control-plus-button pattern
    ''' as FirstPage.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [LastPage]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.LastPage
        Get
            Return Me._LastPage
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [LastButton]() As BaseClasses.Web.UI.WebControls.ImageButton Implements IPagination.LastButton
        Get
            Return Me._LastButton
        End Get
    End Property

    ''' <summary>
    ''' The page-size group differs from the navigation groups: a value is entered in
    ''' PageSizeTextBox and has its own validators and button.
    ''' </summary>
    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PageSize]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.PageSize
        Get
            Return Me._PageSize
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PageSizeTextBox]() As BaseClasses.Web.UI.WebControls.TextBox Implements IPagination.PageSizeTextBox
        Get
            ' Returns the TextBox instance itself, so reading its text gives the raw, unparsed
            ' entry.
            Return Me._PageSizeTextBox
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PageSizeTextBoxRequiredFieldValidator]() As BaseClasses.Web.UI.WebControls.RequiredFieldValidator Implements IPagination.PageSizeTextBoxRequiredFieldValidator
        Get
            ' Returned by reference, so settings a caller changes on this validator apply to the
            ' instance on the page.
            Return Me._PageSizeTextBoxRequiredFieldValidator
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PageSizeTextBoxNumberValidator]() As BaseClasses.Web.UI.WebControls.NumberValidator Implements IPagination.PageSizeTextBoxNumberValidator
        Get
            ' A second validator exposed next to the required-field one. Each is a separate object
            ' that callers reach independently.
            Return Me._PageSizeTextBoxNumberValidator
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [PageSizeButton]() As IThemeButton Implements IPagination.PageSizeButton
        Get
            ' Typed as the IThemeButton interface rather than a concrete button class, so callers
            ' can use only what IThemeButton declares. The field's concrete class can change
            ' without touching this property, as long as it still implements IThemeButton.
            Return Me._PageSizeButton
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [TotalItems]() As BaseClasses.Web.UI.WebControls.PagingControl Implements IPagination.TotalItems
        Get
            ' TotalItems repeats the control-plus-label shape used for CurrentPage and TotalPages.
            Return Me._TotalItems
        End Get
    End Property

    <System.ComponentModel.Bindable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(""), System.ComponentModel.NotifyParentProperty(True)> Public ReadOnly Property [TotalItemsLabel]() As BaseClasses.Web.UI.WebControls.Label Implements IPagination.TotalItemsLabel
        Get
            ' Last IPagination member. Like the others, it returns its field with no extra logic.
            Return Me._TotalItemsLabel
        End Get
    End Property


    '  Get a reference to the Profile Object to access defined profile object properties
    Protected ReadOnly Property [Profile]() As System.Web.Profile.DefaultProfile
        Get
            ' In Visual Basic, assigning to the property's own name inside Get sets its return
            ' value, the same as Return. The cast runs on every read and throws
            ' InvalidCastException if the context's profile is not a DefaultProfile.
            [Profile] = CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '  Get a reference to the application object for application defined properties
    Protected ReadOnly Property [ApplicationInstance]() As ValvaTo.[Global]
        Get
            ' ValvaTo.[Global] is the class compiled from Global.asax. The cast is redone on each
            ' read and throws InvalidCastException if the running application instance is of
            ' another type.
            [ApplicationInstance] = CType(Me.Context.ApplicationInstance, ValvaTo.[Global])
        End Get
    End Property

#End Region

End Class
End Namespace
