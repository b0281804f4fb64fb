<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditSchedule" MasterPageFile="~/ClientMaster.Master" Title="EditSchedule" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Label</label> <asp:TextBox ID="txtLabel" runat="server" /></div>
    <div><label>Description</label> <asp:TextBox ID="txtDescription" runat="server" TextMode="MultiLine" /></div>
    <asp:CheckBox ID="chkMileage" runat="server" Text="Mileage" />
    <div><label>Mileage</label> <asp:TextBox ID="txtMileage" runat="server" /></div>
    <asp:CheckBox ID="chkDays" runat="server" Text="Days" />
    <div><label>Days</label> <asp:TextBox ID="txtDays" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
