<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Login1" MasterPageFile="~/_Public.Master" Title="Login1" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phInvalid" runat="server"></asp:PlaceHolder>
    <asp:TextBox ID="txtUsername" runat="server" />
    <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" />
    <asp:Button ID="btnDefault" runat="server" Text="Default" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnLogin" runat="server" Text="Login" />
</asp:Content>
