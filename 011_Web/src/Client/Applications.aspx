<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Applications" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Applications</h1>
    
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="Applicant" HeaderText="Applicant" />
            <asp:BoundField DataField="status" HeaderText="Status" />
            <asp:BoundField DataField="dateSubmitted" HeaderText="Submitted" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:HyperLinkField Text="Pages" DataNavigateUrlFields="id,clientId" DataNavigateUrlFormatString="Documents.aspx?aid={0}&amp;cid={1}&amp;ctx=DriverPQ" />
            <asp:HyperLinkField Text="Order services" DataNavigateUrlFields="id,clientId" DataNavigateUrlFormatString="SendApplication.aspx?id={0}&amp;cid={1}" />
            <asp:HyperLinkField Text="Delete" DataNavigateUrlFields="id,clientId" DataNavigateUrlFormatString="DeleteApplication.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT id, clientId, applicantNameLast + ', ' + applicantNameFirst AS Applicant, status, dateSubmitted FROM web_DriverApplication WHERE clientId=@cid ORDER BY dateSubmitted DESC, id DESC">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
