<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.GetDriver" MasterPageFile="~/Dashboard.Master" Title="GetDriver" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    
</asp:Content>
