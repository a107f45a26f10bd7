<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.import_domain_user" %>
<%@ Register TagPrefix="uc" TagName="ErrMsg" Src="~/ErrMsg.ascx" %>
<html>
<head><title>LANwriter - Import domain users</title></head>
<body>
<form id="Form1" runat="server">
<uc:ErrMsg id="usrctrlErrMsg" runat="server" />
<table>
<tr><td id="tdErrorBlankEmail" runat="server"><div id="divErrorBlankEmail" runat="server"></div></td></tr>
<tr><td id="tdErrorImportFailure" runat="server"><div id="divErrorImportFailure" runat="server"></div></td></tr>
<tr><td id="tdErrorUserLimitExceeds" runat="server"><div id="divErrorUserLimitExceeds" runat="server"></div></td></tr>
</table>
<p id="pNoUsers" visible="false" runat="server">No users to import.</p>
<asp:DataGrid id="datalistUsers" runat="server" />
<asp:Literal id="literalJavaScript" runat="server" />
</form>
</body>
</html>
