<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditServiceItem" MasterPageFile="~/ClientMaster.Master" Title="EditServiceItem" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:DropDownList ID="ddlVehicle" runat="server" />
    <asp:TextBox ID="txtMechanic" runat="server" />
    <asp:DropDownList ID="ddlServiceType" runat="server" />
    <asp:CustomValidator ID="valServiceType" runat="server" ErrorMessage="Invalid" />
    <asp:TextBox ID="dtService" runat="server" />
    <asp:TextBox ID="dtNextService" runat="server" />
    <asp:Literal ID="litDaySchedules" runat="server" />
    <asp:TextBox ID="txtDescription" runat="server" TextMode="MultiLine" />
    <asp:TextBox ID="txtOdometer" runat="server" />
    <asp:TextBox ID="txtCost" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
