<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.LANwriter.bottom" %>
<html>
<body>
<asp:Label id="labelCompanyName" runat="server" />
<asp:Label id="labelTitle" runat="server" />
</body>
</html>
