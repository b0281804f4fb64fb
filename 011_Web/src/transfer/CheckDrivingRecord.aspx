<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.CheckDrivingRecord1" MasterPageFile="~/Transfer.Master" Title="Request for Check of Driving Record" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Request for Check of Driving Record</h2>
    <asp:ValidationSummary runat="server" />
    <p>I authorize the new company to obtain my motor vehicle record from the state agencies that issued my licenses.</p>
    <p><label>Signature</label></p>
    <web:Signature ID="sigCheckDrivingRecordSignatureId" runat="server" />
</asp:Content>
