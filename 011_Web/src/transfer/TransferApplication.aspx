<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.TransferApplication" MasterPageFile="~/DriverMaster.Master" Title="TransferApplication" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <web:GoogleAnalytics ID="analytics" runat="server" />
    <div><label>Old Company</label> <asp:TextBox ID="txtOldCompany" runat="server" /></div>
    <div><label>New Company</label> <asp:TextBox ID="txtNewCompany" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnStart" runat="server" Text="Start" />
</asp:Content>
