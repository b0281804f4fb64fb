<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.ClientPolicies" MasterPageFile="~/Application.Master" Title="Client Policies" %>
<%@ Register Src="~/YesNoPicker.ascx" TagPrefix="uc" TagName="YesNoPicker" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Client Policies</h2>
    <asp:ValidationSummary runat="server" />
    <p>I have received and read the company's policies.</p>
    <p><label>I have read the above and agree</label> <uc:YesNoPicker ID="ynAgreement_clientpolicies" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgreement_clientpolicies" ErrorMessage="Please answer: I have read the above and agree" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgreement_clientpolicies" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
</asp:Content>
