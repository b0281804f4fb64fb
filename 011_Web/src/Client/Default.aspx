<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Client portal" %>
<%-- The client master sends a signed-in client on to the first contract's dashboard. --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Client portal</h1>
    <p>You have no contracts yet.</p>
</asp:Content>
