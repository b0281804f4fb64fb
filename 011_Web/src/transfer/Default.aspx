<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Default1" MasterPageFile="~/Transfer.Master" Title="Transfer" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
</asp:Content>
