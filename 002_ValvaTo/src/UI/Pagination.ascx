<%@ Control Inherits="ValvaTo.UI.Pagination" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<div class="pagination">
<BaseClasses:PagingControl runat="server" id="_FirstPage"><BaseClasses:ImageButton runat="server" id="_FirstButton" CommandName="FirstPage" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="First" ToolTip="First" /></BaseClasses:PagingControl>
<BaseClasses:PagingControl runat="server" id="_PreviousPage"><BaseClasses:ImageButton runat="server" id="_PreviousButton" CommandName="PreviousPage" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="Previous" ToolTip="Previous" /></BaseClasses:PagingControl>
<BaseClasses:Label runat="server" id="_CurrentPageLabel" Text="Page" /> <BaseClasses:PagingControl runat="server" id="_CurrentPage" />
<BaseClasses:Label runat="server" id="_TotalPagesLabel" Text="of" /> <BaseClasses:PagingControl runat="server" id="_TotalPages" />
<BaseClasses:PagingControl runat="server" id="_NextPage"><BaseClasses:ImageButton runat="server" id="_NextButton" CommandName="NextPage" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="Next" ToolTip="Next" /></BaseClasses:PagingControl>
<BaseClasses:PagingControl runat="server" id="_LastPage"><BaseClasses:ImageButton runat="server" id="_LastButton" CommandName="LastPage" CausesValidation="false" ImageUrl="../Images/blank.gif" AlternateText="Last" ToolTip="Last" /></BaseClasses:PagingControl>
<BaseClasses:PagingControl runat="server" id="_PageSize"><BaseClasses:TextBox runat="server" id="_PageSizeTextBox" Columns="3" />
<BaseClasses:RequiredFieldValidator runat="server" id="_PageSizeTextBoxRequiredFieldValidator" ControlToValidate="_PageSizeTextBox" ErrorMessage="Page size is required." Text="*" ValidationGroup="PageSize" />
<BaseClasses:NumberValidator runat="server" id="_PageSizeTextBoxNumberValidator" ControlToValidate="_PageSizeTextBox" ErrorMessage="Page size must be a number." Text="*" ValidationGroup="PageSize" />
<ValvaTo:ThemeButton runat="server" id="_PageSizeButton" Button-Text="Page Size" Button-CommandName="PageSize" Button-ValidationGroup="PageSize" /></BaseClasses:PagingControl>
<BaseClasses:PagingControl runat="server" id="_TotalItems" /> <BaseClasses:Label runat="server" id="_TotalItemsLabel" Text="items" />
</div>
