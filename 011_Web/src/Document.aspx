<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Document" %>
<%-- pretty --%>
<!DOCTYPE html>
<html>
<head runat="server"><title>Document</title></head>
<body>
  <form runat="server">
    
  </form>
</body>
</html>
