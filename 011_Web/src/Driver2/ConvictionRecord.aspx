<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ConvictionRecord" MasterPageFile="~/Application2.Master" Title="Conviction Record" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Conviction Record</h2>
    <asp:ValidationSummary runat="server" />
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Conviction</legend>
        <p><label>Date</label> <asp:TextBox ID="dtDateRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtDateRow" ErrorMessage="Date is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtDateRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="Date must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>State</label> <asp:TextBox ID="txtStateRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtStateRow" ErrorMessage="State is required." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Charge</label> <asp:TextBox ID="txtChargeRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtChargeRow" ErrorMessage="Charge is required." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Penalty</label> <asp:TextBox ID="txtPenaltyRow" runat="server" /></p>
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
