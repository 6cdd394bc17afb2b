<%@ Control Inherits="ValvaTo.UI.Footer" %>
<div class="footer"><BaseClasses:Literal runat="server" id="_Copyright" Text="ValvaTo training administration" /></div>
