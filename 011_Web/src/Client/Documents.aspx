<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Documents" MasterPageFile="~/ClientMaster.Master" Title="Documents" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litContext" runat="server" />
    <asp:Literal ID="litItemName" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="appId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
