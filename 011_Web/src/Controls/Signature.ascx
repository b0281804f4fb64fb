<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.Signature" %>
<asp:PlaceHolder ID="phCopy" runat="server"></asp:PlaceHolder>
    <asp:CustomValidator ID="valSignature" runat="server" ErrorMessage="Invalid" />
    <asp:Image ID="imgPreview" runat="server" />
    <asp:Literal ID="litTimestamp" runat="server" />
    <asp:CheckBox ID="chkChanged" runat="server" Text="Changed" />
    <asp:TextBox ID="txtContext" runat="server" />
    <asp:TextBox ID="txtData" runat="server" />
