<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ResetPassword" MasterPageFile="~/_Public.Master" Title="New password" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Choose a new password</h1>
    <asp:PlaceHolder ID="phInvalid" runat="server" Visible="false"><p class="error">This link has expired or was already used.</p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phDone" runat="server" Visible="false"><p>Your password has been changed. <a href="Login.aspx">Sign in</a></p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phForm" runat="server">
        <asp:PlaceHolder ID="phMismatch" runat="server" Visible="false"><p class="error">The two passwords differ or are empty.</p></asp:PlaceHolder>
        <div><label>New password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></div>
        <div><label>New password again</label> <asp:TextBox ID="txtPassword2" runat="server" TextMode="Password" /></div>
        <asp:Button ID="btnSave" runat="server" Text="Save" />
    </asp:PlaceHolder>
</asp:Content>
