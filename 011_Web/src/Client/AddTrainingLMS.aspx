<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AddTrainingLMS" MasterPageFile="~/ClientMaster.Master" Title="AddTrainingLMS" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:DropDownList ID="ddlDriver" runat="server" />
    <asp:DropDownList ID="ddlTopic" runat="server" />
    <asp:CheckBox ID="chkExpires" runat="server" Text="Expires" />
    <asp:TextBox ID="txtExpires" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
