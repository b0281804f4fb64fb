<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Issues" MasterPageFile="~/ClientMaster.Master" Title="Issues" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Issues</h1>
    <asp:GridView ID="gvIssues" runat="server" AutoGenerateColumns="true" DataSourceID="dsIssues" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsIssues" runat="server" SelectCommand="SELECT i.ID, i.IssueDate AS [Date], i.Category, i.ItemDesc AS Item, i.Description, i.DueDate AS Due, i.Priority, i.Status FROM Issues i INNER JOIN web_ClientContractsMap m ON m.contractId=i.ContractID AND m.clientId=@clientId WHERE i.ContractID=@contractId AND (@category IS NULL OR @category='' OR i.Category=@category) ORDER BY i.IssueDate DESC" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="category" />
        <asp:Parameter Name="clientId" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
