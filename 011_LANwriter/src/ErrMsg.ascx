<%@ Control Language="C#" AutoEventWireup="false" Inherits="LANwriter.ErrMsg" %>
<asp:Panel id="Panel1" Visible="false" runat="server">
<asp:Image id="imageAlert" AlternateText="Error" Visible="false" runat="server" />
<asp:Label id="labelError" runat="server" />
</asp:Panel>
