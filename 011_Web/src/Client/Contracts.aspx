<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Contracts" MasterPageFile="~/ClientMaster.Master" Title="Contracts" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:CheckBox ID="chkActive" runat="server" Text="Active" />
    <asp:GridView ID="gvContracts" runat="server" AutoGenerateColumns="true" DataSourceID="dsContracts" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsContracts" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
