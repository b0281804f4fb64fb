<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AgreementDrivingRecord" MasterPageFile="~/Application2.Master" Title="Request for Check of Driving Record" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Request for Check of Driving Record</h2>
    <asp:ValidationSummary runat="server" />
    <p>I authorize the company to obtain my motor vehicle record from the state agencies that issued my licenses.</p>
    <p><label>I have read the above and agree</label> <web:YesNoPicker ID="ynAgreement_DrivingRecord" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgreement_DrivingRecord" ErrorMessage="Please answer: I have read the above and agree" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgreement_DrivingRecord" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
</asp:Content>
