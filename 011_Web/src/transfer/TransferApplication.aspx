<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.TransferApplication" MasterPageFile="~/DriverMaster.Master" Title="TransferApplication" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <web:GoogleAnalytics ID="analytics" runat="server" />
    <asp:TextBox ID="txtOldCompany" runat="server" />
    <asp:TextBox ID="txtNewCompany" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnStart" runat="server" Text="Start" />
</asp:Content>
