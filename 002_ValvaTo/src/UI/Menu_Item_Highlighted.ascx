<%@ Control Inherits="ValvaTo.UI.Menu_Item_Highlighted" %>
<span class="highlighted"><BaseClasses:LinkButton runat="server" id="_Button" CausesValidation="false" /></span>
