<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveSchedule" MasterPageFile="~/ClientMaster.Master" Title="RemoveSchedule" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Id</label> <asp:TextBox ID="txtId" runat="server" /></div>
    <div><label>Label</label> <asp:TextBox ID="txtLabel" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
