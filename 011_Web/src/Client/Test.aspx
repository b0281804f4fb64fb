<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Test" %>
<%-- pretty --%>
<!DOCTYPE html>
<html>
<head runat="server"><title>Test</title></head>
<body>
  <form id="form1" runat="server">
    <div><label>Current Address3 Years</label> <web:YesNoPicker ID="ynCurrentAddress3Years" runat="server" /></div>
    <div><label>Yes No Picker1</label> <web:YesNoPicker ID="YesNoPicker1" runat="server" /></div>
    <div><label>Test</label> <asp:TextBox ID="txtTest" runat="server" /></div>
    <asp:Button ID="btnTest" runat="server" Text="Test" />
    <asp:Literal ID="litResult" runat="server" />
  </form>
</body>
</html>
