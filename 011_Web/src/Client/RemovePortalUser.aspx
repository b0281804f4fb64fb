<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemovePortalUser" MasterPageFile="~/ClientMaster.Master" Title="RemovePortalUser" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litFName" runat="server" />
    <asp:Literal ID="litLName" runat="server" />
    <asp:Literal ID="litEmail" runat="server" />
    <asp:Literal ID="litUserName" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
