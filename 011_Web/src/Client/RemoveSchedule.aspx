<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveSchedule" MasterPageFile="~/ClientMaster.Master" Title="RemoveSchedule" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtId" runat="server" />
    <asp:TextBox ID="txtLabel" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
