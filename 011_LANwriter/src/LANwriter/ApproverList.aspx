<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.LANwriter.ApproverList" %>
<%@ Register TagPrefix="uc" TagName="SearchControl" Src="~/SearchControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ErrMsg" Src="~/ErrMsg.ascx" %>
<html>
<head><title>LANwriter - Approvers</title></head>
<body>
<form id="Form1" runat="server">
<uc:ErrMsg id="usrctrlErrMsg" runat="server" />
<uc:SearchControl id="usrctrlSearchControl" runat="server" />
<asp:ImageButton id="imagebuttonSearch" runat="server" />
<asp:ImageButton id="imagebuttonSendMail" runat="server" />
<asp:DropDownList id="dropdownlistPrivilegeHead" runat="server" />
<asp:DropDownList id="dropdownlistPrivilege" runat="server"><asp:ListItem Value="0" /></asp:DropDownList>
<asp:DropDownList id="dropdownlistStatusHead" runat="server" />
<asp:LinkButton id="linkbuttonDepartment" Text="Department" runat="server" />
<asp:DropDownList id="dropdownlistDepartment" runat="server" />
<asp:DataGrid id="datagridList" runat="server" />
</form>
</body>
</html>
