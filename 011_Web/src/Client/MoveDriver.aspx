<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MoveDriver" MasterPageFile="~/ClientMaster.Master" Title="MoveDriver" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtDriverName" runat="server" />
    <asp:TextBox ID="txtFromContract" runat="server" />
    <asp:DropDownList ID="ddlToContract" runat="server" />
    <asp:Button ID="btnMove" runat="server" Text="Move" />
</asp:Content>
