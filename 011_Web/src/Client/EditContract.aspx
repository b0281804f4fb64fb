<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditContract" MasterPageFile="~/ClientMaster.Master" Title="EditContract" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtName" runat="server" />
    <asp:HiddenField ID="hidOldName" runat="server" />
    <asp:CheckBox ID="chkActive" runat="server" Text="Active" />
    <asp:HiddenField ID="hidOldActive" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
