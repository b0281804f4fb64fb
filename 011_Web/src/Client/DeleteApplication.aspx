<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DeleteApplication" MasterPageFile="~/Dashboard.Master" Title="DeleteApplication" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litTitle" runat="server" />
    <asp:Literal ID="litId" runat="server" />
    <asp:Literal ID="litSubmitted" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnOkay" runat="server" Text="Okay" />
</asp:Content>
