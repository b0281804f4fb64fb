<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SafetyHistory1" MasterPageFile="~/Transfer.Master" Title="Safety Performance History Investigation" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Safety Performance History Investigation</h2>
    <asp:ValidationSummary runat="server" />
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Previous employer to be asked</legend>
        <p><label>Company</label> <asp:TextBox ID="txtCompanyRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtCompanyRow" ErrorMessage="Company is required." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Address</label> <asp:TextBox ID="txtAddressRow" runat="server" /></p>
        <p><label>City</label> <asp:TextBox ID="txtCityRow" runat="server" /></p>
        <p><label>State</label> <asp:TextBox ID="txtStateRow" runat="server" /></p>
        <p><label>Zip</label> <asp:TextBox ID="txtZipRow" runat="server" /></p>
        <p><label>Phone</label> <asp:TextBox ID="txtPhoneRow" runat="server" /></p>
        <p><label>Fax</label> <asp:TextBox ID="txtFaxRow" runat="server" /></p>
        <p><label>Employed from</label> <asp:TextBox ID="dtEmploymentStartRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtEmploymentStartRow" ErrorMessage="Employed from is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtEmploymentStartRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="Employed from must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Employed to</label> <asp:TextBox ID="dtEmploymentEndRow" runat="server" /></p>
        <asp:CompareValidator runat="server" ControlToValidate="dtEmploymentEndRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="Employed to must be a date." EnableClientScript="false" ValidationGroup="add" />
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
