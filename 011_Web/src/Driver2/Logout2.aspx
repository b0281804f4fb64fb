<%@ Page Language="C#" Title="Signed out" %>
<%-- Opening the sign-in page signs the client out. --%>
<!DOCTYPE html>
<html><head><meta http-equiv="refresh" content="0; url=Login2.aspx" /><title>Signed out</title></head>
<body><a href="Login2.aspx">Sign in</a></body></html>
