<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Login2" MasterPageFile="~/Public2.master" Title="Login2" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phInvalid" runat="server" Visible="false"><p class="error">Invalid e-mail or password.</p></asp:PlaceHolder>
    <div><label>Email</label> <asp:TextBox ID="txtEmail" runat="server" /></div>
    <div><label>Password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></div>
    <asp:Button ID="btnDefault" runat="server" Text="" style="display:none" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnLogin" runat="server" Text="Login" />
    <a href="CreateAccount2.aspx">Create account</a>
    <a href="ForgotPassword2.aspx">Forgot password</a>
</asp:Content>
