<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.GetDriver" MasterPageFile="~/Dashboard.Master" Title="GetDriver" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    
</asp:Content>
