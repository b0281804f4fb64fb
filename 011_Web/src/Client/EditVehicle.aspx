<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Vehicle" %>
<%-- A vehicle of the contract: edited in place, or added when the address has no id. --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Vehicle</h1>
    <asp:DetailsView ID="dvVehicle" runat="server" DataSourceID="dsVehicle" DataKeyNames="ID" AutoGenerateRows="false"
        DefaultMode="Edit" AutoGenerateEditButton="true">
        <Fields>
            <asp:BoundField DataField="Unit" HeaderText="Unit" />
            <asp:BoundField DataField="UnitYear" HeaderText="Year" />
            <asp:BoundField DataField="Make" HeaderText="Make" />
            <asp:BoundField DataField="Model" HeaderText="Model" />
            <asp:BoundField DataField="VIN" HeaderText="VIN" />
            <asp:BoundField DataField="TagNumber" HeaderText="Tag" />
            <asp:BoundField DataField="TagState" HeaderText="Tag state" />
            <asp:CheckBoxField DataField="NotInService" HeaderText="Not in service" />
        </Fields>
    </asp:DetailsView>
    <div id="newVehicle">
    <asp:DetailsView ID="dvNew" runat="server" DataSourceID="dsVehicle" AutoGenerateRows="false" DefaultMode="Insert" AutoGenerateInsertButton="true">
        <Fields>
            <asp:BoundField DataField="Unit" HeaderText="Unit" />
            <asp:BoundField DataField="UnitYear" HeaderText="Year" />
            <asp:BoundField DataField="Make" HeaderText="Make" />
            <asp:BoundField DataField="Model" HeaderText="Model" />
            <asp:BoundField DataField="VIN" HeaderText="VIN" />
            <asp:BoundField DataField="TagNumber" HeaderText="Tag" />
            <asp:BoundField DataField="TagState" HeaderText="Tag state" />
            <asp:CheckBoxField DataField="NotInService" HeaderText="Not in service" />
        </Fields>
    </asp:DetailsView>
    </div>
    <script>if (/[?&]id=[1-9]/.test(location.search)) document.getElementById('newVehicle').style.display = 'none';</script>
    <asp:SqlDataSource ID="dsVehicle" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false"
        SelectCommand="SELECT ID, Unit, UnitYear, Make, Model, VIN, TagNumber, TagState, ISNULL(NotInService,0) AS NotInService FROM Vehicle WHERE ID=@id AND ContractID=@cid"
        UpdateCommand="UPDATE Vehicle SET Unit=@Unit, UnitYear=@UnitYear, Make=@Make, Model=@Model, VIN=@VIN, TagNumber=@TagNumber, TagState=@TagState, NotInService=@NotInService WHERE ID=@ID AND ContractID=@cid"
        InsertCommand="INSERT INTO Vehicle (ContractID, Unit, UnitYear, Make, Model, VIN, TagNumber, TagState, NotInService, EnteredDate) VALUES (@cid, @Unit, @UnitYear, @Make, @Model, @VIN, @TagNumber, @TagState, @NotInService, GETDATE())">
      <SelectParameters>
        <asp:QueryStringParameter Name="id" QueryStringField="id" Type="Int32" DefaultValue="0" />
        <asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" />
      </SelectParameters>
      <UpdateParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></UpdateParameters>
      <InsertParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></InsertParameters>
    </asp:SqlDataSource>
    <p><a href="Vehicles.aspx" class="cid">Back to vehicles</a></p>
</asp:Content>
