<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RoadsideInspections" MasterPageFile="~/ClientMaster.Master" Title="RoadsideInspections" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:GridView ID="gvInspections" runat="server" AutoGenerateColumns="true" DataSourceID="dsInspections" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsInspections" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
