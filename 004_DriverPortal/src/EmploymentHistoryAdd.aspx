<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.EmploymentHistoryAdd" MasterPageFile="~/Application.Master" Title="Add Employment" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Add Employment</h2>
    <asp:ValidationSummary runat="server" />
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Employer</legend>
        <p><label>Company</label> <asp:TextBox ID="txtCompanyNameRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtCompanyNameRow" ErrorMessage="Company is required." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Address</label> <asp:TextBox ID="txtAddressRow" runat="server" /></p>
        <p><label>City</label> <asp:TextBox ID="txtCityRow" runat="server" /></p>
        <p><label>State</label> <asp:TextBox ID="txtStateRow" runat="server" /></p>
        <p><label>Zip</label> <asp:TextBox ID="txtZipRow" runat="server" /></p>
        <p><label>Contact</label> <asp:TextBox ID="txtContactNameRow" runat="server" /></p>
        <p><label>Phone</label> <asp:TextBox ID="txtPhoneRow" runat="server" /></p>
        <p><label>Position held</label> <asp:TextBox ID="txtPositionHeldRow" runat="server" /></p>
        <p><label>Employed from</label> <asp:TextBox ID="dtEmployedFromRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtEmployedFromRow" ErrorMessage="Employed from is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtEmployedFromRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="Employed from must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Employed to</label> <asp:TextBox ID="dtEmployedToRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtEmployedToRow" ErrorMessage="Employed to is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtEmployedToRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="Employed to must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Reason for leaving</label> <asp:TextBox ID="txtReasonForLeavingRow" runat="server" /></p>
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
