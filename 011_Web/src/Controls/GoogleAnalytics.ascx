<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.GoogleAnalytics" %>
<asp:PlaceHolder ID="phContent" runat="server"></asp:PlaceHolder>
