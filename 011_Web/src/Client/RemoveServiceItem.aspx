<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveServiceItem" MasterPageFile="~/ClientMaster.Master" Title="RemoveServiceItem" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtId" runat="server" />
    <asp:TextBox ID="txtVehicle" runat="server" />
    <asp:TextBox ID="txtServiceType" runat="server" />
    <asp:TextBox ID="dtService" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
