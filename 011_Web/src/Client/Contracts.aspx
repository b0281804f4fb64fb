<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Contracts" MasterPageFile="~/ClientMaster.Master" Title="Contracts" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Subcontracts</h1>
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:CheckBox ID="chkActive" runat="server" Text="Active subcontracts only" Checked="true" AutoPostBack="true" />
    <asp:GridView ID="gvContracts" runat="server" AutoGenerateColumns="true" DataSourceID="dsContracts" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsContracts" runat="server" SelectCommand="SELECT sc.ID AS id, cust.OwnerContractId AS parentId, cust.Name AS Contract, sc.Status FROM ServiceContract sc INNER JOIN Customer cust ON cust.ID=sc.CustomerID WHERE cust.OwnerContractId=@contractId AND (@activeOnly=0 OR sc.Status='Active') ORDER BY cust.Name" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:ControlParameter Name="activeOnly" ControlID="chkActive" PropertyName="Checked" Type="Boolean" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
