<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EducationInfo" MasterPageFile="~/Application2.Master" Title="Education Info" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Education Info</h2>
    <asp:ValidationSummary runat="server" />
    <p>Your education is reviewed with you by the company.</p>
</asp:Content>
