<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditSafetyScore" MasterPageFile="~/ClientMaster.Master" Title="EditSafetyScore" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtDate" runat="server" />
    <asp:Label ID="lblScore1" runat="server" />
    <asp:TextBox ID="txtScore1" runat="server" />
    <asp:Label ID="lblScore7" runat="server" />
    <asp:TextBox ID="txtScore7" runat="server" />
    <asp:Label ID="lblScore2" runat="server" />
    <asp:TextBox ID="txtScore2" runat="server" />
    <asp:Label ID="lblScore5" runat="server" />
    <asp:TextBox ID="txtScore5" runat="server" />
    <asp:Label ID="lblScore4" runat="server" />
    <asp:TextBox ID="txtScore4" runat="server" />
    <asp:Label ID="lblScore6" runat="server" />
    <asp:TextBox ID="txtScore6" runat="server" />
    <asp:Label ID="lblScore3" runat="server" />
    <asp:TextBox ID="txtScore3" runat="server" />
    <asp:Label ID="lblScore8" runat="server" />
    <asp:TextBox ID="txtScore8" runat="server" />
    <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
