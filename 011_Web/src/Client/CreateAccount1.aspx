<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.CreateAccount1" MasterPageFile="~/ClientMaster.Master" Title="CreateAccount1" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    
</asp:Content>
