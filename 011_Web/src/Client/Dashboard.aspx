<%@ Page Language="C#" MasterPageFile="~/ClientMaster.Master" Title="Dashboard" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Dashboard</h1>
    <asp:SqlDataSource ID="dsCounts" runat="server" ConnectionString="<%$ ConnectionStrings:CSLive %>" CancelSelectOnNullParameter="false"
        SelectCommand="SELECT (SELECT COUNT(*) FROM Driver WHERE ContractID=@cid AND ISNULL(Terminated,0)=0) AS Drivers,
            (SELECT COUNT(*) FROM Vehicle WHERE ContractID=@cid AND ISNULL(NotInService,0)=0) AS Vehicles,
            (SELECT COUNT(*) FROM Accident WHERE ContractID=@cid) AS Accidents,
            (SELECT COUNT(*) FROM RoadsideInspection WHERE ContractID=@cid) AS [Roadside inspections],
            (SELECT COUNT(*) FROM DrugAlcoholTest WHERE ContractID=@cid) AS [Drug and alcohol tests],
            (SELECT COUNT(*) FROM Training WHERE ContractID=@cid) AS Trainings">
      <SelectParameters><asp:QueryStringParameter Name="cid" QueryStringField="cid" Type="Int32" /></SelectParameters>
    </asp:SqlDataSource>
    <asp:DetailsView ID="dvCounts" runat="server" DataSourceID="dsCounts" AutoGenerateRows="true" />
</asp:Content>
