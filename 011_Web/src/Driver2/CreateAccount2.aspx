<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.CreateAccount2" MasterPageFile="~/Public2.master" Title="CreateAccount2" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phIncomplete" runat="server" Visible="false"><p class="error">Please fill in every required field.</p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phUserExists" runat="server" Visible="false"><p class="error">An account with that e-mail address already exists.</p></asp:PlaceHolder>
    <div><label>Email</label> <asp:TextBox ID="txtEmail" runat="server" /></div>
    <div><label>Password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></div>
    <div><label>Password2</label> <asp:TextBox ID="txtPassword2" runat="server" TextMode="Password" /></div>
    <asp:CompareValidator ID="valPassword2" runat="server" ControlToValidate="txtPassword2" ControlToCompare="txtPassword" ErrorMessage="The passwords do not match." />
    <div><label>Name First</label> <asp:TextBox ID="txtNameFirst" runat="server" /></div>
    <div><label>Name Middle</label> <asp:TextBox ID="txtNameMiddle" runat="server" /></div>
    <div><label>Name Last</label> <asp:TextBox ID="txtNameLast" runat="server" /></div>
    <div><label>Name Suffix</label> <asp:TextBox ID="txtNameSuffix" runat="server" /></div>
    <div><label>Phone</label> <asp:TextBox ID="txtPhone" runat="server" /></div>
    <asp:Button ID="btnDefault" runat="server" Text="" style="display:none" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnCreate" runat="server" Text="Create" />
</asp:Content>
