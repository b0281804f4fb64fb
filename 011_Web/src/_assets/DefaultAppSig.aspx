<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DefaultAppSig" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>DefaultAppSig</title></head>
<body>
  <form runat="server">
    
  </form>
</body>
</html>
