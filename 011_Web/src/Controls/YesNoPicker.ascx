<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.YesNoPicker" %>
<asp:RadioButtonList ID="rbAnswer" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
    <asp:ListItem Text="Yes" Value="1" />
    <asp:ListItem Text="No" Value="0" />
</asp:RadioButtonList>
