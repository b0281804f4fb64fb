<%@ Page Language="C#" Title="Sign in" %>
<!DOCTYPE html>
<html><head><meta http-equiv="refresh" content="0; url=/Driver2/Login2.aspx" /><title>Sign in</title></head>
<body><a href="/Driver2/Login2.aspx">Sign in</a></body></html>
