<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.PersonalInformation" MasterPageFile="~/Application.Master" Title="Personal Information" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Personal Information</h2>
    <asp:ValidationSummary runat="server" />
    <p><label>First name</label> <asp:TextBox ID="txtApplicantNameFirst" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantNameFirst" ErrorMessage="First name is required." EnableClientScript="false" />
    <p><label>Middle name</label> <asp:TextBox ID="txtApplicantNameMiddle" runat="server" /></p>
    <p><label>Last name</label> <asp:TextBox ID="txtApplicantNameLast" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantNameLast" ErrorMessage="Last name is required." EnableClientScript="false" />
    <p><label>Suffix</label> <asp:TextBox ID="txtApplicantNameSuffix" runat="server" /></p>
    <p><label>Social security number</label> <asp:TextBox ID="txtApplicantSocial" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantSocial" ErrorMessage="Social security number is required." EnableClientScript="false" />
    <p><label>Date of birth</label> <asp:TextBox ID="dtApplicantDob" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="dtApplicantDob" ErrorMessage="Date of birth is required." EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="dtApplicantDob" Operator="DataTypeCheck" Type="Date" ErrorMessage="Date of birth must be a date." EnableClientScript="false" />
    <p><label>Phone</label> <asp:TextBox ID="txtApplicantPhone" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantPhone" ErrorMessage="Phone is required." EnableClientScript="false" />
    <p><label>E-mail</label> <asp:TextBox ID="txtApplicantEmail" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="txtApplicantEmail" ErrorMessage="E-mail is required." EnableClientScript="false" />
</asp:Content>
