<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.AgreementDACH" MasterPageFile="~/Application.Master" Title="Drug & Alcohol Clearinghouse Request Consent" %>
<%@ Register Src="~/YesNoPicker.ascx" TagPrefix="uc" TagName="YesNoPicker" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Drug &amp; Alcohol Clearinghouse Request Consent</h2>
    <asp:ValidationSummary runat="server" />
    <p>I consent to a full query of the FMCSA Drug and Alcohol Clearinghouse.</p>
    <p><label>I have read the above and agree</label> <uc:YesNoPicker ID="ynAgreement_DACH" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgreement_DACH" ErrorMessage="Please answer: I have read the above and agree" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgreement_DACH" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
</asp:Content>
