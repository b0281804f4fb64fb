<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/SiteMaster.Master" Inherits="DriverPortal.TrainingComplete" Title="Training complete" %>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2><asp:Label ID="lblTopic" runat="server" /></h2>
    <asp:Label ID="lblTopicID" runat="server" Style="display:none" />
    <p><asp:Label ID="lblQuizResult" runat="server" /></p>
    <p><asp:Label ID="lblQuizScore" runat="server" /></p>
    <p>
        <asp:Button ID="btnBackToVideo" runat="server" Text="Back to video" />
        <asp:Button ID="btnNextTraining" runat="server" Text="Next training" />
    </p>
</asp:Content>
