<%@ Page Language="C#" Title="About" %>
<!DOCTYPE html>
<html>
<head><title>About</title></head>
<body><h2>About</h2><p>Driver Portal: sign in, upload documents and take assigned trainings.</p></body>
</html>
