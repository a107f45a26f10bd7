<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.Step_1" %>
<%@ Register TagPrefix="uc" TagName="ErrMsg" Src="~/ErrMsg.ascx" %>
<html>
<head><title>LANwriter - Destination</title></head>
<body>
<form id="aspnetForm" runat="server">
<uc:ErrMsg id="usrctrlErrMsg" runat="server" />
<input id="textProject" type="text" runat="server" />
<table>
<tr>
  <td><asp:RadioButton id="radiobuttonCD" GroupName="destination" Text="CD/DVD" runat="server" />
      <div id="divCDActive" runat="server">CD/DVD</div><div id="divCDInActive" runat="server">CD/DVD</div></td>
  <td><asp:RadioButton id="radiobuttonPen" GroupName="destination" Text="Pen drive" runat="server" />
      <div id="divPenActive" runat="server">Pen drive</div><div id="divPenInActive" runat="server">Pen drive</div></td>
  <td><asp:RadioButton id="radiobuttonFTP" GroupName="destination" Text="FTP server" runat="server" />
      <div id="divFTPActive" runat="server">FTP server</div><div id="divFTPInActive" runat="server">FTP server</div></td>
</tr>
<tr><td id="tdCD" runat="server">CD/DVD</td><td id="tdPen" runat="server">Pen drive</td><td id="tdFTP" runat="server">FTP server</td></tr>
</table>
Free space: <span id="spanCurrentFreeSpace"></span>
<asp:TextBox id="textboxDescription" runat="server" />
<a id="hrefExplorer" runat="server">Explore</a>
<asp:Literal id="literalExplore" runat="server" />
<asp:Button id="buttonSubmit" runat="server" />
<asp:Button id="buttonCopyFiles" Text="Copy files" runat="server" />
<asp:Literal id="literalJavaScript" runat="server" />
</form>
</body>
</html>
