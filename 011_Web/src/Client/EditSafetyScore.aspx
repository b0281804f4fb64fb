<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditSafetyScore" MasterPageFile="~/ClientMaster.Master" Title="EditSafetyScore" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Date</label> <asp:TextBox ID="txtDate" runat="server" /></div>
    <asp:Label ID="lblScore1" runat="server" />
    <div><label>Score1</label> <asp:TextBox ID="txtScore1" runat="server" /></div>
    <asp:Label ID="lblScore7" runat="server" />
    <div><label>Score7</label> <asp:TextBox ID="txtScore7" runat="server" /></div>
    <asp:Label ID="lblScore2" runat="server" />
    <div><label>Score2</label> <asp:TextBox ID="txtScore2" runat="server" /></div>
    <asp:Label ID="lblScore5" runat="server" />
    <div><label>Score5</label> <asp:TextBox ID="txtScore5" runat="server" /></div>
    <asp:Label ID="lblScore4" runat="server" />
    <div><label>Score4</label> <asp:TextBox ID="txtScore4" runat="server" /></div>
    <asp:Label ID="lblScore6" runat="server" />
    <div><label>Score6</label> <asp:TextBox ID="txtScore6" runat="server" /></div>
    <asp:Label ID="lblScore3" runat="server" />
    <div><label>Score3</label> <asp:TextBox ID="txtScore3" runat="server" /></div>
    <asp:Label ID="lblScore8" runat="server" />
    <div><label>Score8</label> <asp:TextBox ID="txtScore8" runat="server" /></div>
    <div><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
