<%@ Page Inherits="ValvaTo.UI.LargeListSelector" %>
<%@ Register TagPrefix="Rec" Namespace="ValvaTo.UI.Controls.LargeListSelector" Assembly="ValvaTo" %>
<%@ Register TagPrefix="ValvaTo" TagName="ThemeButton" Src="ThemeButton.ascx" %>
<%@ Register TagPrefix="ValvaTo" TagName="Pagination" Src="Pagination.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server" id="Head1"><title>Select</title><link rel="stylesheet" type="text/css" href="../Styles.css" />
<script type="text/javascript">
function updateTarget(value, text) {
  var target = new URLSearchParams(window.location.search).get("Target");
  var list = window.opener && !window.opener.closed ? window.opener.document.getElementsByName(target)[0] : null;
  if (list) {
    for (var i = 0; i < list.options.length; i++) if (list.options[i].value == value) list.selectedIndex = i;
  }
  window.close();
}
</script></head>
<body runat="server" id="Body1">
<form runat="server" id="Form1">
<BaseClasses:BasePageSettings runat="server" id="PageSettings" />
<div class="search">
Starts with <BaseClasses:SearchTextControl runat="server" id="StartsWithCtl"><BaseClasses:TextBox runat="server" id="StartsWithTextBoxCtl" AutoPostBack="true" /></BaseClasses:SearchTextControl>
Search <BaseClasses:SearchTextControl runat="server" id="SearchTextBoxCtl"><BaseClasses:TextBox runat="server" id="SearchTextBoxTextBoxCtl" />
<ValvaTo:ThemeButton runat="server" id="SearchButtonCtl" Button-Text="Search" Button-CommandName="Search" Button-CausesValidation="false" /></BaseClasses:SearchTextControl>
</div>
<Rec:ItemsTable runat="server" id="ItemsTable">
<ValvaTo:Pagination runat="server" id="Pagination" />
<table class="list">
<BaseClasses:RecordRepeater runat="server" id="ItemsTableRecordRepeater0"><ItemTemplate>
<ValvaTo:BaseApplicationRecordControl runat="server" id="ItemsTableRecordControl"><tr>
<td><BaseClasses:LinkButton runat="server" id="SelectButton" CommandName="SelectValue" CausesValidation="false" Text="Select" /></td>
<td><BaseClasses:FieldValueLiteral runat="server" id="Value" /></td><td><BaseClasses:FieldValueLiteral runat="server" id="Text" /></td>
</tr></ValvaTo:BaseApplicationRecordControl>
</ItemTemplate></BaseClasses:RecordRepeater>
</table>
</Rec:ItemsTable>
</form>
</body>
</html>
