<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ControlledSubstancesTestConsent" MasterPageFile="~/Application.Master" Title="Controlled Substances & Alcohol Testing Consent Form and Application Certification" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Controlled Substances &amp; Alcohol Testing Consent Form and Application Certification</h2>
    <asp:ValidationSummary runat="server" />
    <p>I consent to controlled substances and alcohol testing as required by 49 CFR 382 and 40.</p>
</asp:Content>
