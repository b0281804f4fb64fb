<%@ Page Language="C#" MasterPageFile="~/_Public.Master" Title="Error" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>An error has occurred</h1>
    <p>It has been logged for review. If you contact support, give this reference number: <b id="ref"></b></p>
    <p><a href="/">Home</a></p>
    <script>document.getElementById('ref').textContent = (/[?&]id=(\d+)/.exec(location.search) || ['', '?'])[1];</script>
</asp:Content>
