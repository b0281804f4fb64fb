<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DocumentsNew" MasterPageFile="~/ClientMaster.Master" Title="DocumentsNew" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litContext" runat="server" />
    <asp:Literal ID="litItemName" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDownload" runat="server" Text="Download" />
    <asp:Button ID="btnUploadDoc" runat="server" Text="Upload Doc" />
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="appid" />
        <asp:Parameter Name="CatID" />
        <asp:Parameter Name="ContractID" />
        <asp:Parameter Name="ctx" />
        <asp:Parameter Name="itemId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
