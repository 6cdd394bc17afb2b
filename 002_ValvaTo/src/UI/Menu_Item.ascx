<%@ Control Inherits="ValvaTo.UI.Menu_Item" %>
<span class="menuitem"><BaseClasses:LinkButton runat="server" id="_Button" CausesValidation="false" /></span>
