<%@ Page Language="C#" MasterPageFile="~/DriverMaster.Master" Title="Transfer" %>
<%-- Where TransferApplication sends a cancelled transfer, or one that is not the driver's: home to the driver's applications. --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <p><a href="/Driver/Default.aspx">Your applications</a></p>
</asp:Content>
