<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.AgreementCBC" MasterPageFile="~/Application.Master" Title="Criminal Background Check Release" %>
<%@ Register Src="~/YesNoPicker.ascx" TagPrefix="uc" TagName="YesNoPicker" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Criminal Background Check Release</h2>
    <asp:ValidationSummary runat="server" />
    <p>I authorize the company to obtain a criminal background check.</p>
    <p><label>I consent to the background check</label> <uc:YesNoPicker ID="ynAgreement_CBC1" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgreement_CBC1" ErrorMessage="Please answer: I consent to the background check" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgreement_CBC1" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
    <p><label>I release the company from liability for the background report</label> <uc:YesNoPicker ID="ynAgreement_CBC2" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgreement_CBC2" ErrorMessage="Please answer: I release the company from liability for the background report" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgreement_CBC2" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
</asp:Content>
