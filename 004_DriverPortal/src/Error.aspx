<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal._Error" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Driver Portal - Error</title></head>
<body>
    <form id="form1" runat="server">
        <h2>Sorry, something went wrong.</h2>
        <p>Please try again later. If the problem remains, contact us and give this error reference: <asp:Label ID="lblErrorId" runat="server" /></p>
        <p><a href="/Dashboard2.aspx">Back to the portal</a></p>
    </form>
</body>
</html>
