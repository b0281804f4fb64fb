<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.CreateAccount_Success" %>
<%-- pretty --%>
<!DOCTYPE html>
<html>
<head runat="server"><title>CreateAccount_Success</title></head>
<body>
  <form runat="server">
    
  </form>
</body>
</html>
