<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditSchedule" MasterPageFile="~/ClientMaster.Master" Title="EditSchedule" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtLabel" runat="server" />
    <asp:TextBox ID="txtDescription" runat="server" TextMode="MultiLine" />
    <asp:CheckBox ID="chkMileage" runat="server" Text="Mileage" />
    <asp:TextBox ID="txtMileage" runat="server" />
    <asp:CheckBox ID="chkDays" runat="server" Text="Days" />
    <asp:TextBox ID="txtDays" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
