<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.Licenses" MasterPageFile="~/Application.Master" Title="Licenses" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Licenses</h2>
    <asp:ValidationSummary runat="server" />
    <p><label>License number</label> <asp:TextBox ID="txtLicense1Number" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtLicense1Number" ErrorMessage="License number is required." EnableClientScript="false" />
    <p><label>Issuing state</label> <asp:TextBox ID="txtLicense1State" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtLicense1State" ErrorMessage="Issuing state is required." EnableClientScript="false" />
    <p><label>Class</label> <asp:TextBox ID="txtLicense1Class" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtLicense1Class" ErrorMessage="Class is required." EnableClientScript="false" />
    <p><label>Expiration date</label> <asp:TextBox ID="dtLicense1Expiration" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="dtLicense1Expiration" ErrorMessage="Expiration date is required." EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="dtLicense1Expiration" Operator="DataTypeCheck" Type="Date" ErrorMessage="Expiration date must be a date." EnableClientScript="false" />
    <p><label>Endorsements</label> <asp:TextBox ID="txtLicense1Endorsements" runat="server" /></p>
    <p><label>Restrictions</label> <asp:TextBox ID="txtLicense1Restrictions" runat="server" /></p>
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Other licenses held in the past three years</legend>
        <p><label>License number</label> <asp:TextBox ID="txtNumberRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtNumberRow" ErrorMessage="License number is required." EnableClientScript="false" ValidationGroup="add" />
        <p><label>State</label> <asp:TextBox ID="txtStateRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtStateRow" ErrorMessage="State is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
