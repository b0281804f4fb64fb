<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Recruiting" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Recruiting</h1>
    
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
    <p>Email a driver the link to start an application: name <input id="driverName" /> e-mail <input id="driverEmail" />
        <button type="button" onclick="emailAppLink()">Send link</button> <span id="emailAppLinkAnswer"></span></p>
    <script>
        function emailAppLink() {
            var data = new FormData();
            data.append('contractId', (/[?&]cid=(\d+)/.exec(location.search) || ['', ''])[1]);
            data.append('driverName', document.getElementById('driverName').value);
            data.append('driverEmail', document.getElementById('driverEmail').value);
            var x = new XMLHttpRequest();
            x.open('POST', 'EmailAppLink.aspx');
            x.onload = function () { document.getElementById('emailAppLinkAnswer').textContent = x.responseText; };
            x.send(data);
        }
    </script>
    <h2>Qualified drivers</h2>
    <asp:GridView ID="gvDrivers" runat="server" DataSourceID="dsDrivers" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="Name" HeaderText="Driver" />
            <asp:BoundField DataField="Agency" HeaderText="Agency" />
            <asp:HyperLinkField Text="Review" DataNavigateUrlFields="cid,ID" DataNavigateUrlFormatString="ReviewDriver.aspx?cid={0}&amp;id={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsDrivers" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT d.ID, @cid AS cid, d.LastName + ', ' + d.FirstName AS Name, cust.Name AS Agency FROM Driver d LEFT JOIN ServiceContract sc ON sc.ID=d.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE d.ContractID IN (SELECT agencyId FROM ContractAgencyMap WHERE contractId=@cid) ORDER BY d.LastName, d.FirstName">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
