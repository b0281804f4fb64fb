<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SafetyScores" MasterPageFile="~/ClientMaster.Master" Title="SafetyScores" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:GridView ID="gvScores" runat="server" AutoGenerateColumns="true" DataSourceID="dsScores" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsScores" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
