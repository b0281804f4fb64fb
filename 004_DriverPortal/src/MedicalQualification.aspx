<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.MedicalQualification" MasterPageFile="~/Application.Master" Title="Medical Qualification" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Medical Qualification</h2>
    <asp:ValidationSummary runat="server" />
    <p><label>Medical examiner's certificate expiration</label> <asp:TextBox ID="dtMedicalExaminerExpiration" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="dtMedicalExaminerExpiration" ErrorMessage="Medical examiner's certificate expiration is required." EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="dtMedicalExaminerExpiration" Operator="DataTypeCheck" Type="Date" ErrorMessage="Medical examiner's certificate expiration must be a date." EnableClientScript="false" />
</asp:Content>
