<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MoveAccident" MasterPageFile="~/ClientMaster.Master" Title="MoveAccident" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtAccidentName" runat="server" />
    <asp:TextBox ID="txtFromContract" runat="server" />
    <asp:DropDownList ID="ddlToContract" runat="server" />
    <asp:Button ID="btnMove" runat="server" Text="Move" />
</asp:Content>
