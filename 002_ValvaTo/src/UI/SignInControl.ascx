<%@ Control Inherits="ValvaTo.UI.SignIn_Control" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<p><BaseClasses:Label runat="server" id="LoginMsg" /></p>
<table class="dialog">
<tr><th>User name</th><td><BaseClasses:TextBox runat="server" id="UserName" />
<asp:RequiredFieldValidator runat="server" id="RequiredFieldValidator1" ControlToValidate="UserName" ErrorMessage="Enter your user name." /></td></tr>
<tr><th>Password</th><td><BaseClasses:TextBox runat="server" id="Password" TextMode="Password" />
<asp:RequiredFieldValidator runat="server" id="RequiredFieldValidator2" ControlToValidate="Password" ErrorMessage="Enter your password." /></td></tr>
</table>
<div class="buttons"><ValvaTo:ThemeButton runat="server" id="LoginButton" Button-Text="Sign In" Button-CommandName="Login" /></div>
