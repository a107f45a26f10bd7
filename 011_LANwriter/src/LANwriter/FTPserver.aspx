<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.LANwriter.FTPserver" %>
<%@ Register TagPrefix="uc" TagName="ErrMsg" Src="~/ErrMsg.ascx" %>
<html>
<head><title>LANwriter - FTP server</title></head>
<body>
<form id="Form1" runat="server">
<uc:ErrMsg id="usrctrlErrMsg" runat="server" />
<table>
<tr><td>Display name</td><td><asp:TextBox id="textDisplayName" runat="server" /></td></tr>
<tr><td>Description</td><td><asp:TextBox id="textDescription" runat="server" /></td></tr>
<tr><td>Server type</td><td><asp:RadioButton id="radiobuttonLocal" GroupName="servertype" Text="Local" Checked="true" runat="server" />
  <asp:RadioButton id="radiobuttonRemote" GroupName="servertype" Text="Remote" runat="server" /></td></tr>
<tr><td>Owner</td><td><asp:DropDownList id="dropdownlistUsers" runat="server" /></td></tr>
<tr><td>Server name</td><td><asp:TextBox id="textServerName" runat="server" /></td></tr>
<tr><td>Default directory</td><td><asp:TextBox id="textDefaultDirectory" runat="server" /></td></tr>
<tr><td>User name</td><td><asp:TextBox id="textUserName" runat="server" /></td></tr>
<tr><td>Password</td><td><asp:TextBox id="textPassword" TextMode="Password" runat="server" /></td></tr>
<tr><td>Passive mode</td><td><asp:CheckBox id="checkboxConnectionMode" runat="server" /></td></tr>
</table>
<asp:Button id="buttonSave" Text="Save" runat="server" />
</form>
</body>
</html>
