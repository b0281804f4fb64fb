<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Vehicles" MasterPageFile="~/ClientMaster.Master" Title="Vehicles" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Vehicles</h1>
    <asp:PlaceHolder ID="phTabs1" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phSchedulesButton" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phRecordsButton" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phTabs2" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phTabs3" runat="server"></asp:PlaceHolder>
    <asp:CheckBox ID="chkActiveVehicles" runat="server" Text="Active vehicles only" Checked="true" AutoPostBack="true" />
    <asp:Button ID="btnExport" runat="server" Text="Export" />
    <asp:Button ID="btnAddVehicle" runat="server" Text="Add Vehicle" />
    <asp:GridView ID="gvVehicles" runat="server" AutoGenerateColumns="true" DataSourceID="dsVehicles" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField Text="Move" DataNavigateUrlFields="id,contractId" DataNavigateUrlFormatString="MoveVehicle.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsVehicles" runat="server" SelectCommand="SELECT id, ContractID AS contractId, Unit, UnitYear AS [Year], Make, Model, VIN, TagNumber AS Tag, TagState FROM Vehicle WHERE ContractID=@contractId AND (@activeOnly=0 OR ISNULL(NotInService,0)=0) ORDER BY Unit, id" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
        <asp:ControlParameter Name="activeOnly" ControlID="chkActiveVehicles" PropertyName="Checked" Type="Boolean" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phTabs4" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phSchedulesTab" runat="server"></asp:PlaceHolder>
    <asp:Button ID="btnAddSchedule" runat="server" Text="Add Schedule" />
    <asp:GridView ID="gvSchedules" runat="server" AutoGenerateColumns="true" DataSourceID="dsSchedules" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField Text="Remove" DataNavigateUrlFields="id,contractId" DataNavigateUrlFormatString="RemoveSchedule.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsSchedules" runat="server" SelectCommand="SELECT id, contractId, label AS Schedule, description AS Description, mileageSchedule AS [Every miles], daySchedule AS [Every days] FROM MaintenanceSchedules WHERE contractId=@contractId AND ISNULL(isActive,1)=1 ORDER BY label, id" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phRecordsTab" runat="server"></asp:PlaceHolder>
    <asp:Button ID="btnAddRecord" runat="server" Text="Add Record" />
    <asp:GridView ID="gvRecords" runat="server" AutoGenerateColumns="true" DataSourceID="dsRecords" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField Text="Remove" DataNavigateUrlFields="id,contractId" DataNavigateUrlFormatString="RemoveServiceItem.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsRecords" runat="server" SelectCommand="SELECT i.id, i.contractId, v.Unit, i.label AS Service, i.serviceDate AS [Date], i.nextServiceDate AS [Next], i.miles AS Odometer, i.cost AS Cost, i.mechanic AS Mechanic FROM VehicleServiceItems i LEFT JOIN Vehicle v ON v.ID=i.vehicleId WHERE i.contractId=@contractId ORDER BY i.serviceDate DESC, i.id DESC" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phTabs5" runat="server"></asp:PlaceHolder>
</asp:Content>
