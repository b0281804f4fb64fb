<%@ Control Language="C#" AutoEventWireup="false" Inherits="DriverPortal.SideNav" %>
<nav class="sidenav">
    <ul id="list" runat="server"></ul>
    <asp:Literal ID="litFooter" runat="server" />
</nav>
