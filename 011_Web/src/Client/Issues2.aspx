<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Issues2" MasterPageFile="~/ClientMaster.Master" Title="Issues2" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:GridView ID="gvIssues" runat="server" AutoGenerateColumns="true" DataSourceID="dsIssues" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsIssues" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="category" />
        <asp:Parameter Name="clientId" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
