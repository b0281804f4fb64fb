<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RejectPreEmploymentMVR" MasterPageFile="~/ClientMaster.Master" Title="RejectPreEmploymentMVR" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litId" runat="server" />
    <asp:Literal ID="litName" runat="server" />
    <asp:Literal ID="litSubmitted" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnOkay" runat="server" Text="Okay" />
</asp:Content>
