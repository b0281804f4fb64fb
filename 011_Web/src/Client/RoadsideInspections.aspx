<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RoadsideInspections" MasterPageFile="~/ClientMaster.Master" Title="RoadsideInspections" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Roadside inspections</h1>
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:GridView ID="gvInspections" runat="server" AutoGenerateColumns="true" DataSourceID="dsInspections" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField Text="Move" DataNavigateUrlFields="id,ContractID" DataNavigateUrlFormatString="MoveRoadsideInspection.aspx?id={0}&amp;cid={1}" />
            <asp:HyperLinkField Text="Remove" DataNavigateUrlFields="id,ContractID" DataNavigateUrlFormatString="RemoveRoadsideInspection.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsInspections" runat="server" SelectCommand="SELECT ID AS id, ContractID, InspectionDate AS [Date], DriverName AS Driver, Vehicle1Desc AS Vehicle, LevelOfInspection AS [Level], Jurisdiction, ViolationDiscovered AS Violation FROM RoadsideInspection WHERE ContractID=@contractId ORDER BY InspectionDate DESC, ID DESC" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
