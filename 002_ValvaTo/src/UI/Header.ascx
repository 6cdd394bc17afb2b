<%@ Control Inherits="ValvaTo.UI.Header" %>
<%@ Register TagPrefix="ValvaTo" TagName="Menu" Src="Menu.ascx" %>
<div class="header"><BaseClasses:Image runat="server" id="_Logo" ImageUrl="../Images/blank.gif" AlternateText="ValvaTo" /> ValvaTo
<ValvaTo:Menu runat="server" id="_Menu" /></div>
