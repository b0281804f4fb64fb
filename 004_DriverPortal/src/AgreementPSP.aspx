<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.AgreementPSP" MasterPageFile="~/Application.Master" Title="Important Disclosure Regarding Background Reports from the PSP Online Service" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Important Disclosure Regarding Background Reports from the PSP Online Service</h2>
    <asp:ValidationSummary runat="server" />
    <p>The company may obtain your crash and inspection history from the FMCSA Pre-Employment Screening Program (PSP).</p>
</asp:Content>
