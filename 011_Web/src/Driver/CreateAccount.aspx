<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.CreateAccount" MasterPageFile="~/_Public.Master" Title="CreateAccount" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phIncomplete" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phUserExists" runat="server"></asp:PlaceHolder>
    <asp:TextBox ID="txtEmail" runat="server" />
    <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" />
    <asp:TextBox ID="txtPassword2" runat="server" TextMode="Password" />
    <asp:TextBox ID="txtNameFirst" runat="server" />
    <asp:TextBox ID="txtNameMiddle" runat="server" />
    <asp:TextBox ID="txtNameLast" runat="server" />
    <asp:TextBox ID="txtNameSuffix" runat="server" />
    <asp:TextBox ID="txtPhone" runat="server" />
    <asp:Button ID="btnDefault" runat="server" Text="Default" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnCreate" runat="server" Text="Create" />
</asp:Content>
