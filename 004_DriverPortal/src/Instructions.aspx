<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.Instructions" MasterPageFile="~/Application.Master" Title="Instructions" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Instructions</h2>
    <asp:ValidationSummary runat="server" />
    <p>Please complete every step of this employment application. Use Next to save each step and move on; you may come back to any completed step.</p>
</asp:Content>
