<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.MedicalRegistry" MasterPageFile="~/Application.Master" Title="Current Medical Certificate" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Current Medical Certificate</h2>
    <asp:ValidationSummary runat="server" />
    <p><label>Medical examiner's certificate expiration</label> <asp:TextBox ID="dtMedicalExaminerExpiration" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="dtMedicalExaminerExpiration" ErrorMessage="Medical examiner's certificate expiration is required." EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="dtMedicalExaminerExpiration" Operator="DataTypeCheck" Type="Date" ErrorMessage="Medical examiner's certificate expiration must be a date." EnableClientScript="false" />
</asp:Content>
