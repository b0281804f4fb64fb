<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.NotificationRights" MasterPageFile="~/Application.Master" Title="Notification of Rights Regarding Safety Performance History Investigations" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Notification of Rights Regarding Safety Performance History Investigations</h2>
    <asp:ValidationSummary runat="server" />
    <p>You have the right to review information provided by previous employers, to have errors corrected, and to have a rebuttal statement attached.</p>
</asp:Content>
