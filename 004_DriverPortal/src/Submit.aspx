<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.Submit" MasterPageFile="~/Application.Master" Title="Submit" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Submit</h2>
    <p><asp:Literal ID="litStatus" runat="server" /></p>
</asp:Content>
