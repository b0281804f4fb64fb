<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.SideNav" %>
<ul id="list" runat="server"></ul>
    <asp:Literal ID="litFooter" runat="server" />
