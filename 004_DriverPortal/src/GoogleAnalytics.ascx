<%@ Control Language="C#" AutoEventWireup="false" Inherits="DriverPortal.GoogleAnalytics" %>
<asp:PlaceHolder ID="phContent" runat="server" Visible="false">
    <script async src="https://www.googletagmanager.com/gtag/js?id=<%: GTag %>"></script>
    <script>window.dataLayer = window.dataLayer || []; function gtag() { dataLayer.push(arguments); } gtag('js', new Date()); gtag('config', '<%: GTag %>');</script>
</asp:PlaceHolder>
