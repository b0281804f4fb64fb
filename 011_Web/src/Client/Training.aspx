<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Training" MasterPageFile="~/ClientMaster.Master" Title="Training" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:CheckBox ID="chkActive" runat="server" Text="Active" />
    <asp:GridView ID="gvTraining" runat="server" AutoGenerateColumns="true" DataSourceID="dsTraining" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsTraining" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
