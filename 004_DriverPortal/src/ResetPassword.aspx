<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.ResetPassword" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Driver Portal - Reset password</title></head>
<body>
    <form id="form1" runat="server">
        <h2>Reset password</h2>
        <asp:PlaceHolder ID="phInvalid" runat="server" Visible="false">
            <p class="error">This password reset link is invalid or has expired. <a href="/ForgotPassword1.aspx">Request a new one.</a></p>
        </asp:PlaceHolder>
        <asp:PlaceHolder ID="phReset" runat="server">
            <p><label>New password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></p>
            <p><label>Confirm password</label> <asp:TextBox ID="txtPassword2" runat="server" TextMode="Password" /></p>
            <asp:CompareValidator ID="cvPassword" runat="server" ControlToValidate="txtPassword2" ControlToCompare="txtPassword"
                ErrorMessage="The passwords do not match." Display="Dynamic" EnableClientScript="false" />
            <p><asp:Button ID="btnSubmit" runat="server" Text="Set password" /></p>
        </asp:PlaceHolder>
    </form>
</body>
</html>
