<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditServiceItem" MasterPageFile="~/ClientMaster.Master" Title="EditServiceItem" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Vehicle</label> <asp:DropDownList ID="ddlVehicle" runat="server" /></div>
    <div><label>Mechanic</label> <asp:TextBox ID="txtMechanic" runat="server" /></div>
    <div><label>Service Type</label> <asp:DropDownList ID="ddlServiceType" runat="server" /></div>
    <asp:CustomValidator ID="valServiceType" runat="server" ErrorMessage="Invalid" />
    <div><label>Service</label> <asp:TextBox ID="dtService" runat="server" /></div>
    <div><label>Next Service</label> <asp:TextBox ID="dtNextService" runat="server" /></div>
    <asp:Literal ID="litDaySchedules" runat="server" />
    <div><label>Description</label> <asp:TextBox ID="txtDescription" runat="server" TextMode="MultiLine" /></div>
    <div><label>Odometer</label> <asp:TextBox ID="txtOdometer" runat="server" /></div>
    <div><label>Cost</label> <asp:TextBox ID="txtCost" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
