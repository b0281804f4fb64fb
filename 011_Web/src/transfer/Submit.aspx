<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Submit1" MasterPageFile="~/Transfer.Master" Title="Submit" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Label ID="lblCompany1" runat="server" />
    <asp:Label ID="lblCompany2" runat="server" />
</asp:Content>
