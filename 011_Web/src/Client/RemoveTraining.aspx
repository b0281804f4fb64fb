<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveTraining" MasterPageFile="~/ClientMaster.Master" Title="RemoveTraining" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litDriver" runat="server" />
    <asp:Literal ID="litDriverName" runat="server" />
    <asp:Literal ID="litTopic" runat="server" />
    <asp:Literal ID="litSpecificTopic" runat="server" />
    <asp:Literal ID="litDate" runat="server" />
    <asp:Literal ID="litExpires" runat="server" />
    <asp:Literal ID="litQuiz" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
