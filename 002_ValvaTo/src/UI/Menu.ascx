<%@ Control Inherits="ValvaTo.UI.Menu" %>
<%@ Register TagPrefix="ValvaTo" TagName="Menu_Item" Src="Menu_Item.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Menu_Item_Highlighted" Src="Menu_Item_Highlighted.ascx" %>
<div class="menu">
<ValvaTo:Menu_Item runat="server" id="_Menu1MenuItem" Button-Text="Training Courses" Button-CommandName="Redirect" Button-RedirectURL="ShowTrainingCourseTablePage.aspx" />
<ValvaTo:Menu_Item_Highlighted runat="server" id="_Menu1MenuItemHilited" Button-Text="Training Courses" Button-CommandName="Redirect" Button-RedirectURL="ShowTrainingCourseTablePage.aspx" />
<ValvaTo:Menu_Item runat="server" id="_Menu2MenuItem" Button-Text="Training Requests" Button-CommandName="Redirect" Button-RedirectURL="ShowTrainingRequestTablePage.aspx" />
<ValvaTo:Menu_Item_Highlighted runat="server" id="_Menu2MenuItemHilited" Button-Text="Training Requests" Button-CommandName="Redirect" Button-RedirectURL="ShowTrainingRequestTablePage.aspx" />
</div>
