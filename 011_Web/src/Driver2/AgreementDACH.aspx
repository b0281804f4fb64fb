<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AgreementDACH" MasterPageFile="~/Application2.Master" Title="Drug & Alcohol Clearinghouse Request Consent" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Drug &amp; Alcohol Clearinghouse Request Consent</h2>
    <asp:ValidationSummary runat="server" />
    <p>I consent to a full query of the FMCSA Drug and Alcohol Clearinghouse.</p>
    <p><label>I have read the above and agree</label> <web:YesNoPicker ID="ynAgreement_DACH" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgreement_DACH" ErrorMessage="Please answer: I have read the above and agree" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgreement_DACH" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
</asp:Content>
