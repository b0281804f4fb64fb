<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.GeneralQuestions" MasterPageFile="~/Application.Master" Title="General Questions" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>General Questions</h2>
    <asp:ValidationSummary runat="server" />
    <p>Please answer the following general questions truthfully; the company will review them with you.</p>
</asp:Content>
