<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/SiteMaster.Master" Inherits="DriverPortal.Training" Title="Training" %>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2><asp:Label ID="lblTopicName" runat="server" /></h2>
    <p><asp:Label ID="lblTopicDesc" runat="server" /></p>
    <iframe id="ifVideo" runat="server" width="640" height="360" allowfullscreen="allowfullscreen"></iframe>
    <p>
        <asp:Button ID="btnCancel" runat="server" Text="Cancel" />
        <asp:Button ID="btnStartQuiz" runat="server" Text="Start quiz" />
    </p>
</asp:Content>
