<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Drug and alcohol tests" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Drug and alcohol tests</h1>
    <p><a href="RequestTest4.aspx" class="cid">Request a test</a></p>
    <asp:GridView ID="gvList" runat="server" DataSourceID="dsList" AutoGenerateColumns="false" EmptyDataText="No records.">
        <Columns>
            <asp:BoundField DataField="TestDate" HeaderText="Date" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:BoundField DataField="DriverName" HeaderText="Driver" />
            <asp:BoundField DataField="TestType" HeaderText="Test" />
            <asp:BoundField DataField="Status" HeaderText="Status" />
            <asp:BoundField DataField="SpecimenID" HeaderText="Specimen" />
            <asp:HyperLinkField Text="Documents" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="DocumentsNew.aspx?ctx=DrugAlcoholTest&amp;id={0}&amp;cid={1}" />
            <asp:TemplateField><ItemTemplate><button type="button" onclick="setNotTested(<%# Eval("ID") %>)">Not tested</button></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsList" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false" SelectCommand="SELECT t.ID, t.ContractID, t.TestDate, t.DriverName, tt.Name AS TestType, t.Status, t.SpecimenID FROM DrugAlcoholTest t LEFT JOIN DrugAlcoholTestType tt ON tt.ID=t.TestTypeID WHERE t.ContractID=@cid ORDER BY t.TestDate DESC, t.ID DESC">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
    <script>
        function setNotTested(testId) {
            var reason = prompt('Reason not being tested');
            if (reason === null) return;
            var data = new FormData();
            data.append('testId', testId);
            data.append('reason', reason);
            var x = new XMLHttpRequest();
            x.open('POST', 'SetNotTested.aspx');
            x.onload = function () { alert(x.responseText); if (x.status == 200) location.reload(); };
            x.send(data);
        }
    </script>
</asp:Content>
