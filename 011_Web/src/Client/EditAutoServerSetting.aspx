<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditAutoServerSetting" MasterPageFile="~/ClientMaster.Master" Title="EditAutoServerSetting" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Label ID="lblCategory" runat="server" />
    <asp:Label ID="lblItem" runat="server" />
    <asp:CheckBox ID="chkEmailClient" runat="server" Text="EmailClient" />
    <asp:CheckBox ID="chkEmailDriver" runat="server" Text="EmailDriver" />
    <div><label>Email Days In Advance</label> <asp:TextBox ID="txtEmailDaysInAdvance" runat="server" /></div>
    <asp:RangeValidator ID="rvEmailDaysInAdvance" runat="server" ControlToValidate="txtEmailDaysInAdvance" Type="Integer" MinimumValue="0" MaximumValue="3650" ErrorMessage="Out of range" />
    <div><label>Subject</label> <asp:TextBox ID="txtSubject" runat="server" /></div>
    <div><label>Body</label> <asp:TextBox ID="txtBody" runat="server" TextMode="MultiLine" /></div>
    <div><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
    <asp:PlaceHolder ID="phHidden" runat="server"></asp:PlaceHolder>
    <div><label>ID</label> <asp:TextBox ID="txtID" runat="server" /></div>
    <asp:CheckBox ID="chkEmailContractSpecialist" runat="server" Text="EmailContractSpecialist" />
    <asp:CheckBox ID="chkCreateIssue" runat="server" Text="CreateIssue" />
    <asp:CheckBox ID="chkCloseIssue" runat="server" Text="CloseIssue" />
    <div><label>Issue Priority</label> <asp:TextBox ID="txtIssuePriority" runat="server" /></div>
    <div><label>Create Issue Days In Advance</label> <asp:TextBox ID="txtCreateIssueDaysInAdvance" runat="server" /></div>
</asp:Content>
