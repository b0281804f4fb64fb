<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditAutoServerSetting" MasterPageFile="~/ClientMaster.Master" Title="EditAutoServerSetting" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Label ID="lblCategory" runat="server" />
    <asp:Label ID="lblItem" runat="server" />
    <asp:CheckBox ID="chkEmailClient" runat="server" Text="EmailClient" />
    <asp:CheckBox ID="chkEmailDriver" runat="server" Text="EmailDriver" />
    <asp:TextBox ID="txtEmailDaysInAdvance" runat="server" />
    <asp:RangeValidator ID="rvEmailDaysInAdvance" runat="server" ControlToValidate="txtEmailDaysInAdvance" Type="Integer" MinimumValue="0" MaximumValue="3650" ErrorMessage="Out of range" />
    <asp:TextBox ID="txtSubject" runat="server" />
    <asp:TextBox ID="txtBody" runat="server" TextMode="MultiLine" />
    <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
    <asp:PlaceHolder ID="phHidden" runat="server"></asp:PlaceHolder>
    <asp:TextBox ID="txtID" runat="server" />
    <asp:CheckBox ID="chkEmailContractSpecialist" runat="server" Text="EmailContractSpecialist" />
    <asp:CheckBox ID="chkCreateIssue" runat="server" Text="CreateIssue" />
    <asp:CheckBox ID="chkCloseIssue" runat="server" Text="CloseIssue" />
    <asp:TextBox ID="txtIssuePriority" runat="server" />
    <asp:TextBox ID="txtCreateIssueDaysInAdvance" runat="server" />
</asp:Content>
