<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.CurrentLicense" MasterPageFile="~/Application.Master" Title="Current Driver's License" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Current Driver's License</h2>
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
    <p><label>Do you hold a current TWIC card?</label> <web:YesNoPicker ID="ynCurrentTWIC" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynCurrentTWIC" ErrorMessage="Please answer: Do you hold a current TWIC card?" EnableClientScript="false" />
    <p><label>TWIC expiration</label> <asp:TextBox ID="dtTWICExpire" runat="server" /></p>
    <asp:CompareValidator runat="server" ControlToValidate="dtTWICExpire" Operator="DataTypeCheck" Type="Date" ErrorMessage="TWIC expiration must be a date." EnableClientScript="false" />
</asp:Content>
