<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.ApplicationCertification" MasterPageFile="~/Application.Master" Title="Application Certification" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Application Certification</h2>
    <asp:ValidationSummary runat="server" />
    <p>I certify that this application was completed by me and that all entries on it are true and complete to the best of my knowledge. Next submits the application.</p>
</asp:Content>
