<%@ Control Inherits="ValvaTo.UI.ThemeButton" %>
<span class="button"><BaseClasses:LinkButton runat="server" id="_Button" /></span>
