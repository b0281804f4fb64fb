<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.OnDutyHours" MasterPageFile="~/Application.Master" Title="Driver Statement of On-Duty Hours" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Driver Statement of On-Duty Hours</h2>
    <asp:ValidationSummary runat="server" />
    <p>Your on-duty hours of the past seven days are reviewed with you by the company.</p>
</asp:Content>
