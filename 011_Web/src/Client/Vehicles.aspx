<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Vehicles" MasterPageFile="~/ClientMaster.Master" Title="Vehicles" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phTabs1" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phSchedulesButton" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phRecordsButton" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phTabs2" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phTabs3" runat="server"></asp:PlaceHolder>
    <asp:CheckBox ID="chkActiveVehicles" runat="server" Text="ActiveVehicles" />
    <asp:Button ID="btnExport" runat="server" Text="Export" />
    <asp:Button ID="btnAddVehicle" runat="server" Text="Add Vehicle" />
    <asp:GridView ID="gvVehicles" runat="server" AutoGenerateColumns="true" DataSourceID="dsVehicles" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsVehicles" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phTabs4" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phSchedulesTab" runat="server"></asp:PlaceHolder>
    <asp:Button ID="btnAddSchedule" runat="server" Text="Add Schedule" />
    <asp:GridView ID="gvSchedules" runat="server" AutoGenerateColumns="true" DataSourceID="dsSchedules" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsSchedules" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phRecordsTab" runat="server"></asp:PlaceHolder>
    <asp:Button ID="btnAddRecord" runat="server" Text="Add Record" />
    <asp:GridView ID="gvRecords" runat="server" AutoGenerateColumns="true" DataSourceID="dsRecords" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsRecords" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phTabs5" runat="server"></asp:PlaceHolder>
</asp:Content>
