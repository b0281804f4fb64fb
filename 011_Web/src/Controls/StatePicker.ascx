<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.StatePicker" %>
<asp:DropDownList ID="ddlState" runat="server" />
