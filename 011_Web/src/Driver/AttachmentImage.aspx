<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AttachmentImage" %>
<%-- pretty --%>
<!DOCTYPE html>
<html>
<head runat="server"><title>AttachmentImage</title></head>
<body>
  <form runat="server">
    
  </form>
</body>
</html>
