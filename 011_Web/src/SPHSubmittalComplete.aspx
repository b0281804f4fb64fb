<%@ Page Language="C#" MasterPageFile="~/_Public.Master" Title="Thank you" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Thank you</h1>
    <p>Your answers about the previous employee have been received.</p>
</asp:Content>
