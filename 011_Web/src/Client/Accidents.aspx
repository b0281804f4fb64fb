<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Accidents" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Accidents</h1>
    <p><a href="EditAccident.aspx" class="cid">Add accident</a></p>
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField HeaderText="Date" DataTextField="AccidentDate" DataTextFormatString="{0:MM/dd/yyyy}" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="EditAccident.aspx?id={0}&amp;cid={1}" />
            <asp:BoundField DataField="DriverName" HeaderText="Driver" />
            <asp:BoundField DataField="VehicleDesc" HeaderText="Vehicle" />
            <asp:BoundField DataField="CityState" HeaderText="Location" />
            <asp:BoundField DataField="NumberInjured" HeaderText="Injured" />
            <asp:BoundField DataField="NumberFatal" HeaderText="Fatal" />
            <asp:HyperLinkField Text="Move" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="MoveAccident.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT ID, ContractID, AccidentDate, DriverName, VehicleDesc, CityState, NumberInjured, NumberFatal FROM Accident WHERE ContractID=@cid ORDER BY AccidentDate DESC, ID DESC">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
