<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MoveSafetyScore" MasterPageFile="~/ClientMaster.Master" Title="MoveSafetyScore" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtScoreName" runat="server" />
    <asp:TextBox ID="txtFromContract" runat="server" />
    <asp:DropDownList ID="ddlToContract" runat="server" />
    <asp:Button ID="btnMove" runat="server" Text="Move" />
</asp:Content>
