<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.TrafficViolations" MasterPageFile="~/Application2.Master" Title="Traffic Violations" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Traffic Violations</h2>
    <asp:ValidationSummary runat="server" />
    <p><label>Have you had any traffic violations in the past three years?</label> <web:YesNoPicker ID="ynViolationsCertHasViolations" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynViolationsCertHasViolations" ErrorMessage="Please answer: Have you had any traffic violations in the past three years?" EnableClientScript="false" />
    <p><label>License number</label> <asp:TextBox ID="txtViolationsCertLicenseNumber" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtViolationsCertLicenseNumber" ErrorMessage="License number is required." EnableClientScript="false" />
    <p><label>License state</label> <asp:TextBox ID="txtViolationsCertLicenseState" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtViolationsCertLicenseState" ErrorMessage="License state is required." EnableClientScript="false" />
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Violation</legend>
        <p><label>Date</label> <asp:TextBox ID="dtViolationDateRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="dtViolationDateRow" ErrorMessage="Date is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="dtViolationDateRow" Operator="DataTypeCheck" Type="Date" ErrorMessage="Date must be a date." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Offense</label> <asp:TextBox ID="txtOffenseRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtOffenseRow" ErrorMessage="Offense is required." EnableClientScript="false" ValidationGroup="add" />
        <p><label>Location</label> <asp:TextBox ID="txtLocationRow" runat="server" /></p>
        <p><label>Type of vehicle</label> <asp:TextBox ID="txtVehicleTypeRow" runat="server" /></p>
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
