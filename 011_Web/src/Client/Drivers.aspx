<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Drivers" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Drivers</h1>
    
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="Name" HeaderText="Driver" />
            <asp:BoundField DataField="DLState" HeaderText="License state" />
            <asp:BoundField DataField="DLExpire" HeaderText="License expires" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:HyperLinkField Text="Documents" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="DocumentsNew.aspx?ctx=Driver&amp;id={0}&amp;cid={1}" />
            <asp:HyperLinkField Text="Move" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="MoveDriver.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT ID, ContractID, LastName + ', ' + FirstName AS Name, DLState, DLExpire FROM Driver WHERE ContractID=@cid AND ISNULL(Terminated,0)=0 ORDER BY LastName, FirstName">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
