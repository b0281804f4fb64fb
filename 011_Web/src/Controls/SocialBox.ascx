<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.SocialBox" %>
<asp:TextBox ID="txtDisplayed" runat="server" />
    <asp:HiddenField ID="txtValue" runat="server" />
