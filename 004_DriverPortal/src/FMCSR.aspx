<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.FMCSR" MasterPageFile="~/Application.Master" Title="FMCSR" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>FMCSR</h2>
    <asp:ValidationSummary runat="server" />
    <p>The Federal Motor Carrier Safety Regulations apply to this position.</p>
</asp:Content>
