<%@ Application Inherits="ValvaTo.Global" %>
