<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.CopyableLabel" %>
<asp:TextBox ID="lblText" runat="server" />
