<%@ Page Language="C#" Title="Welcome" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Welcome</title></head>
<body>
  <h1>Welcome</h1>
  <ul>
    <li><a href="Client/Login.aspx">Client sign-in</a></li>
    <li><a href="Driver/Login.aspx">Driver sign-in</a></li>
  </ul>
</body>
</html>
