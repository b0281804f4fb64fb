<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditTraining" MasterPageFile="~/ClientMaster.Master" Title="EditTraining" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:DropDownList ID="ddlDriver" runat="server" />
    <asp:TextBox ID="txtDriverName" runat="server" />
    <asp:DropDownList ID="ddlTopic" runat="server" />
    <asp:TextBox ID="txtSpecificTopic" runat="server" />
    <asp:TextBox ID="txtDate" runat="server" />
    <asp:CheckBox ID="chkExpires" runat="server" Text="Expires" />
    <asp:TextBox ID="txtExpires" runat="server" />
    <asp:CheckBox ID="chkQuiz" runat="server" Text="Quiz" />
    <asp:TextBox ID="txtQuiz" runat="server" />
    <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" />
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="CatID" />
        <asp:Parameter Name="ItemId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDownloadAll" runat="server" Text="Download All" />
    <asp:Button ID="btnUploadDoc" runat="server" Text="Upload Doc" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
