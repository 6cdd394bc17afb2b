<%@ Page Inherits="ValvaTo.UI.BaseApplicationPage" ValidateRequest="false" %>
<%@ Register TagPrefix="ValvaTo" TagName="SignIn" Src="SignInControl.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Footer" Src="Footer.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Sign In</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body>
<form runat="server" id="Form1">
<h2>Sign In</h2>
<ValvaTo:SignIn runat="server" id="SignInControl" SuccessURLParam="URL" />
<ValvaTo:Footer runat="server" id="PageFooter" />
</form>
</body>
</html>
