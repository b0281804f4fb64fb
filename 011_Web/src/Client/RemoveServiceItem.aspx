<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveServiceItem" MasterPageFile="~/ClientMaster.Master" Title="RemoveServiceItem" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Id</label> <asp:TextBox ID="txtId" runat="server" /></div>
    <div><label>Vehicle</label> <asp:TextBox ID="txtVehicle" runat="server" /></div>
    <div><label>Service Type</label> <asp:TextBox ID="txtServiceType" runat="server" /></div>
    <div><label>Service</label> <asp:TextBox ID="dtService" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
