<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.Unemployment" MasterPageFile="~/Application.Master" Title="Unemployment" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Unemployment</h2>
    <asp:ValidationSummary runat="server" />
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Period of unemployment</legend>
        <p><label>From</label> <asp:TextBox ID="dtStartDateRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtStartDateRow" ErrorMessage="From is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtStartDateRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="From must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>To</label> <asp:TextBox ID="dtEndDateRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtEndDateRow" ErrorMessage="To is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtEndDateRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="To must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Comments</label> <asp:TextBox ID="txtCommentsRow" runat="server" /></p>
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
