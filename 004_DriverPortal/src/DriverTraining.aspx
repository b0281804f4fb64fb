<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.DriverTraining" MasterPageFile="~/Application.Master" Title="Driver Training" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Driver Training</h2>
    <asp:ValidationSummary runat="server" />
    <p>List any driver training you have completed when the company reviews your application.</p>
</asp:Content>
