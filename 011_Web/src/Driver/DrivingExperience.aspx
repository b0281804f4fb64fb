<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DrivingExperience" MasterPageFile="~/Application.Master" Title="Driving Experience" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Driving Experience</h2>
    <asp:ValidationSummary runat="server" />
    <asp:GridView ID="gvRows" runat="server" AutoGenerateColumns="true" EmptyDataText="None entered." />
    <fieldset><legend>Driving experience</legend>
        <p><label>Years</label> <asp:TextBox ID="txtYearsRow" runat="server" /></p>
        <asp:RequiredFieldValidator runat="server" ControlToValidate="txtYearsRow" ErrorMessage="Years is required." EnableClientScript="false" ValidationGroup="add" />
        <asp:CompareValidator runat="server" ControlToValidate="txtYearsRow" Operator="DataTypeCheck" Type="Double" ErrorMessage="Years must be a number." EnableClientScript="false" ValidationGroup="add" />
        <p><asp:CheckBox ID="chkRequiredCDLRow" runat="server" Text="Required a CDL" /></p>
        <asp:Button ID="btnAdd" runat="server" Text="Add" ValidationGroup="add" />
    </fieldset>
</asp:Content>
