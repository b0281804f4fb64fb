<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.CreateAccount_Success" %>
<!DOCTYPE html>
<html>
<head><title>Account created</title></head>
<body>
    <h2>Your account was created.</h2>
    <p><a href="/Login2.aspx">Sign in</a></p>
</body>
</html>
