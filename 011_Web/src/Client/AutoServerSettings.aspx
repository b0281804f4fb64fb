<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Automatic notifications" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Automatic notifications</h1>
    
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="Category" HeaderText="Category" />
            <asp:BoundField DataField="Item" HeaderText="Item" />
            <asp:BoundField DataField="DaysInAdvance" HeaderText="Days ahead" />
            <asp:CheckBoxField DataField="EmailClient" HeaderText="E-mail client" />
            <asp:CheckBoxField DataField="EmailDriver" HeaderText="E-mail driver" />
            <asp:HyperLinkField Text="Edit" DataNavigateUrlFields="ID,cid,DefaultID" DataNavigateUrlFormatString="EditAutoServerSetting.aspx?id={0}&amp;cid={1}&amp;mid={2}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT ISNULL(c.ID,0) AS ID, @cid AS cid, d.ID AS DefaultID, d.Category, d.Item, ISNULL(c.DaysInAdvance,d.DaysInAdvance) AS DaysInAdvance, CAST(ISNULL(c.EmailClient,d.EmailClient) AS bit) AS EmailClient, CAST(ISNULL(c.EmailDriver,d.EmailDriver) AS bit) AS EmailDriver FROM AutomationServer_Alert2 d LEFT JOIN AutomationServer_Alert2 c ON c.ContractID=@cid AND c.Category=d.Category AND c.Item=d.Item WHERE d.ContractID=0 ORDER BY d.Category, d.Item">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
