<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.ForgotPassword1" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Driver Portal - Forgot password</title></head>
<body>
    <form runat="server" defaultbutton="btnDefault">
        <h2>Forgot password</h2>
        <p><label>E-mail</label> <asp:TextBox ID="txtEmail" runat="server" TextMode="Email" /></p>
        <asp:Button ID="btnDefault" runat="server" Style="display:none" />
        <p>
            <asp:Button ID="btnSubmit" runat="server" Text="Send reset link" />
            <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
        </p>
    </form>
</body>
</html>
