<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Issues" MasterPageFile="~/ClientMaster.Master" Title="Issues" %>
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
