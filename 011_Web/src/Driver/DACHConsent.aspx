<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DACHConsent" MasterPageFile="~/Application.Master" Title="Drug & Alcohol Clearinghouse Request Consent" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Drug &amp; Alcohol Clearinghouse Request Consent</h2>
    <asp:ValidationSummary runat="server" />
    <p>I consent to a full query of the FMCSA Drug and Alcohol Clearinghouse.</p>
    <p><label>Signature</label></p>
    <web:Signature ID="sigDachConsentSignatureId" runat="server" />
</asp:Content>
