<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SetNotTested" %>
<%-- pretty --%>
<!DOCTYPE html>
<html>
<head runat="server"><title>SetNotTested</title></head>
<body>
  <form id="form1" runat="server">
    
  </form>
</body>
</html>
