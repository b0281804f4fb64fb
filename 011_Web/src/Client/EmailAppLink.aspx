<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EmailAppLink" %>
<%-- pretty --%>
<!DOCTYPE html>
<html>
<head runat="server"><title>EmailAppLink</title></head>
<body>
  <form id="form1" runat="server">
    
  </form>
</body>
</html>
