<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditContract" MasterPageFile="~/ClientMaster.Master" Title="EditContract" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <asp:HiddenField ID="hidOldName" runat="server" />
    <asp:CheckBox ID="chkActive" runat="server" Text="Active" />
    <asp:HiddenField ID="hidOldActive" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
