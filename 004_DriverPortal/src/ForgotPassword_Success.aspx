<%@ Page Language="C#" AutoEventWireup="false" Inherits="System.Web.UI.Page" %>
<!DOCTYPE html>
<html>
<head><title>Driver Portal - Forgot password</title></head>
<body>
    <h2>Check your e-mail</h2>
    <p>If an account exists for the e-mail address you entered, we have sent it a link to reset your password. The link expires in 24 hours.</p>
    <p><a href="/Login2.aspx">Sign in</a></p>
</body>
</html>
