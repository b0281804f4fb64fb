<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Test" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Test</title></head>
<body>
  <form id="form1" runat="server">
    <web:YesNoPicker ID="ynCurrentAddress3Years" runat="server" />
    <web:YesNoPicker ID="YesNoPicker1" runat="server" />
    <asp:TextBox ID="txtTest" runat="server" />
    <asp:Button ID="btnTest" runat="server" Text="Test" />
    <asp:Literal ID="litResult" runat="server" />
  </form>
</body>
</html>
