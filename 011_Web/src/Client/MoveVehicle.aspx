<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MoveVehicle" MasterPageFile="~/ClientMaster.Master" Title="MoveVehicle" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtVehicleName" runat="server" />
    <asp:TextBox ID="txtFromContract" runat="server" />
    <asp:DropDownList ID="ddlToContract" runat="server" />
    <asp:Button ID="btnMove" runat="server" Text="Move" />
</asp:Content>
