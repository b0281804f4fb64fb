<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.AddressInfo" MasterPageFile="~/Application.Master" Title="Address Info" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Address Info</h2>
    <asp:ValidationSummary runat="server" />
    <p><label>Street address</label> <asp:TextBox ID="txtApplicantAddress" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantAddress" ErrorMessage="Street address is required." EnableClientScript="false" />
    <p><label>City</label> <asp:TextBox ID="txtApplicantCity" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantCity" ErrorMessage="City is required." EnableClientScript="false" />
    <p><label>State</label> <asp:TextBox ID="txtApplicantState" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantState" ErrorMessage="State is required." EnableClientScript="false" />
    <p><label>Zip</label> <asp:TextBox ID="txtApplicantZip" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantZip" ErrorMessage="Zip is required." EnableClientScript="false" />
</asp:Content>
