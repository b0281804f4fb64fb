<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Envoc" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Envoc</title></head>
<body>
  <form id="form1" runat="server">
    
  </form>
</body>
</html>
