<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Accidents" MasterPageFile="~/Application2.Master" Title="Accidents" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Accidents</h2>
    <asp:ValidationSummary runat="server" />
    <p>Accidents in the past three years are reviewed with you by the company.</p>
</asp:Content>
