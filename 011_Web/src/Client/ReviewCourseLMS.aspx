<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ReviewCourseLMS" MasterPageFile="~/ClientMaster.Master" Title="ReviewCourseLMS" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Label ID="lblTopicName" runat="server" />
    <asp:Label ID="lblTopicDesc" runat="server" />
    <iframe id="ifVideo" runat="server"></iframe>
</asp:Content>
