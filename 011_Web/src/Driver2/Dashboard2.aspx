<%@ Page Language="C#" MasterPageFile="~/Driver2.Master" Title="My applications" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>My applications</h1>
    
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="Company" HeaderText="Company" />
            <asp:BoundField DataField="status" HeaderText="Status" />
            <asp:BoundField DataField="dateSubmitted" HeaderText="Submitted" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:HyperLinkField Text="Open" DataNavigateUrlFields="id" DataNavigateUrlFormatString="Default.aspx?appId={0}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT app.id, cust.Name AS Company, app.status, app.dateSubmitted FROM web_DriverApplication app LEFT JOIN ServiceContract sc ON sc.ID=app.clientId LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE app.driverAccountId=@driverId ORDER BY app.id DESC">
      <SelectParameters><asp:SessionParameter Name="driverId" SessionField="DriverID" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
