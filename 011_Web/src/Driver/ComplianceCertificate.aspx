<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ComplianceCertificate" MasterPageFile="~/Application.Master" Title="Certificate of Compliance with Driver License Requirements" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Certificate of Compliance with Driver License Requirements</h2>
    <asp:ValidationSummary runat="server" />
    <p>I certify that I do not hold more than one motor vehicle operator license, that the license information given is true, and that I am aware of the penalties of 49 CFR 383.</p>
</asp:Content>
