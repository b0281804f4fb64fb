<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.YesNoPicker" %>
<asp:RadioButtonList ID="rbAnswer" runat="server" />
