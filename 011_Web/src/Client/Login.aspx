<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Login1" MasterPageFile="~/_Public.Master" Title="Client sign-in" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Client sign-in</h1>
    <asp:PlaceHolder ID="phInvalid" runat="server" Visible="false"><p class="error">Invalid username or password.</p></asp:PlaceHolder>
    <asp:Panel runat="server" DefaultButton="btnLogin">
    <div><label>Username</label> <asp:TextBox ID="txtUsername" runat="server" /></div>
    <div><label>Password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></div>
    <asp:Button ID="btnDefault" runat="server" Text="" style="display:none" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnLogin" runat="server" Text="Sign in" />
    <a href="ForgotPassword.aspx">Forgot password</a>
    </asp:Panel>
</asp:Content>
