<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ControlledSubstances" MasterPageFile="~/Application.Master" Title="Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure</h2>
    <asp:ValidationSummary runat="server" />
    <p>Any positive pre-employment test in the past two years is reviewed with you by the company.</p>
</asp:Content>
