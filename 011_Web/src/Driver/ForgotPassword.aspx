<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ForgotPassword" MasterPageFile="~/_Public.Master" Title="ForgotPassword" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtEmail" runat="server" />
    <asp:Button ID="btnDefault" runat="server" Text="Default" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSubmit" runat="server" Text="Submit" />
</asp:Content>
