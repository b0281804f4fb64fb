<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Default2" Title="Applications" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Applications</title></head>
<body>
    <form runat="server">
        <h2>Your employment applications</h2>
        <asp:Repeater ID="rptApps" runat="server">
            <ItemTemplate><p><a href="Instructions.aspx?appId=<%# Eval("id") %>">Application <%# Eval("id") %></a> <%# Eval("status") %></p></ItemTemplate>
        </asp:Repeater>
    </form>
</body>
</html>
