<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ForgotPassword1" MasterPageFile="~/_Public.Master" Title="ForgotPassword1" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Email</label> <asp:TextBox ID="txtEmail" runat="server" /></div>
    <asp:Button ID="btnDefault" runat="server" Text="" style="display:none" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSubmit" runat="server" Text="Submit" />
</asp:Content>
