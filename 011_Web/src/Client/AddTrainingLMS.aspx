<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AddTrainingLMS" MasterPageFile="~/ClientMaster.Master" Title="AddTrainingLMS" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Driver</label> <asp:DropDownList ID="ddlDriver" runat="server" /></div>
    <div><label>Topic</label> <asp:DropDownList ID="ddlTopic" runat="server" /></div>
    <asp:CheckBox ID="chkExpires" runat="server" Text="Expires" />
    <div><label>Expires</label> <asp:TextBox ID="txtExpires" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
