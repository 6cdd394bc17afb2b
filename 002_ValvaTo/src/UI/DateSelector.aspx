<%@ Page Inherits="ValvaTo.UI.DateSelector" %>
<!DOCTYPE html>
<html>
<head><title>Select a date</title><link rel="stylesheet" type="text/css" href="../Styles.css" /></head>
<body>
<form runat="server" id="Form1">
<asp:Calendar runat="server" id="DateCalendar" />
</form>
</body>
</html>
