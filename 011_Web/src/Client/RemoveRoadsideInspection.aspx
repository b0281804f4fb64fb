<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RemoveRoadsideInspection" MasterPageFile="~/ClientMaster.Master" Title="RemoveRoadsideInspection" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtDate" runat="server" />
    <asp:TextBox ID="txtDriver" runat="server" />
    <asp:TextBox ID="txtVehicle1" runat="server" />
    <asp:TextBox ID="txtVehicle2" runat="server" />
    <asp:TextBox ID="txtVehicle3" runat="server" />
    <asp:TextBox ID="txtLevel" runat="server" />
    <asp:TextBox ID="txtJurisdiction" runat="server" />
    <asp:CheckBox ID="chkInspection" runat="server" Text="Inspection" />
    <asp:CheckBox ID="chkViolation" runat="server" Text="Violation" />
    <asp:CheckBox ID="chkCorrectiveAction" runat="server" Text="CorrectiveAction" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
</asp:Content>
