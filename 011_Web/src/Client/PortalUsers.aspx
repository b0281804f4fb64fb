<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Portal users" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Portal users</h1>
    
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="username" HeaderText="User name" />
            <asp:BoundField DataField="Name" HeaderText="Name" />
            <asp:BoundField DataField="email" HeaderText="E-mail" />
            <asp:BoundField DataField="dateLastLogin" HeaderText="Last sign-in" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:HyperLinkField Text="Remove" DataNavigateUrlFields="id,contractId" DataNavigateUrlFormatString="RemovePortalUser.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT a.id, m.contractId, a.username, a.nameFirst + ' ' + a.nameLast AS Name, a.email, a.dateLastLogin FROM web_ClientContractsMap m INNER JOIN web_ClientAccount a ON a.id=m.clientId WHERE m.contractId=@cid ORDER BY a.username">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
