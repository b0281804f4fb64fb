<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MoveRoadsideInspection" MasterPageFile="~/ClientMaster.Master" Title="MoveRoadsideInspection" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtInspectionName" runat="server" />
    <asp:TextBox ID="txtFromContract" runat="server" />
    <asp:DropDownList ID="ddlToContract" runat="server" />
    <asp:Button ID="btnMove" runat="server" Text="Move" />
</asp:Content>
