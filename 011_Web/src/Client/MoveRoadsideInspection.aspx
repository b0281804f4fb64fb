<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MoveRoadsideInspection" MasterPageFile="~/ClientMaster.Master" Title="MoveRoadsideInspection" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Inspection Name</label> <asp:TextBox ID="txtInspectionName" runat="server" /></div>
    <div><label>From Contract</label> <asp:TextBox ID="txtFromContract" runat="server" /></div>
    <div><label>To Contract</label> <asp:DropDownList ID="ddlToContract" runat="server" /></div>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ddlToContract" InitialValue="0" ErrorMessage="Choose the contract to move to." EnableClientScript="false" />
    <asp:Button ID="btnMove" runat="server" Text="Move" />
</asp:Content>
