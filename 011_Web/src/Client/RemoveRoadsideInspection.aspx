<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveRoadsideInspection" MasterPageFile="~/ClientMaster.Master" Title="RemoveRoadsideInspection" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Date</label> <asp:TextBox ID="txtDate" runat="server" /></div>
    <div><label>Driver</label> <asp:TextBox ID="txtDriver" runat="server" /></div>
    <div><label>Vehicle1</label> <asp:TextBox ID="txtVehicle1" runat="server" /></div>
    <div><label>Vehicle2</label> <asp:TextBox ID="txtVehicle2" runat="server" /></div>
    <div><label>Vehicle3</label> <asp:TextBox ID="txtVehicle3" runat="server" /></div>
    <div><label>Level</label> <asp:TextBox ID="txtLevel" runat="server" /></div>
    <div><label>Jurisdiction</label> <asp:TextBox ID="txtJurisdiction" runat="server" /></div>
    <asp:CheckBox ID="chkInspection" runat="server" Text="Inspection" />
    <asp:CheckBox ID="chkViolation" runat="server" Text="Violation" />
    <asp:CheckBox ID="chkCorrectiveAction" runat="server" Text="CorrectiveAction" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
