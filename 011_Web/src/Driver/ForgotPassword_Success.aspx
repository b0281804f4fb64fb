<%@ Page Language="C#" MasterPageFile="~/_Public.Master" Title="Password reset sent" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Check your e-mail</h1>
    <p>If an account has that e-mail address, a link to reset its password has been sent to it.</p>
    <p><a href="Login.aspx">Back to sign-in</a></p>
</asp:Content>
