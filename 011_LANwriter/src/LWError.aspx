<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.LWError" %>
<html>
<head><title>LANwriter - Error</title></head>
<body>
<table>
<tr id="trServerError" runat="server"><td></td></tr>
<tr id="trSQLError" runat="server"><td></td></tr>
</table>
</body>
</html>
