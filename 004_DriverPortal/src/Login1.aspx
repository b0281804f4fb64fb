<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.Login1" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Driver Portal - Sign in</title></head>
<body>
    <form runat="server">
        <h2>Driver sign in</h2>
        <asp:PlaceHolder ID="phInvalid" runat="server" Visible="false">
            <p class="error">Invalid e-mail or password.</p>
        </asp:PlaceHolder>
        <p><label>E-mail</label> <asp:TextBox ID="txtEmail" runat="server" TextMode="Email" /></p>
        <p><label>Password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></p>
        <p>
            <asp:Button ID="btnLogin" runat="server" Text="Sign in" />
            <asp:Button ID="btnCreateAccount" runat="server" Text="Create account" CausesValidation="false" />
            <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
        </p>
        <p><a href="/ForgotPassword1.aspx">Forgot your password?</a></p>
    </form>
</body>
</html>
