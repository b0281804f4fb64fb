<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Training" MasterPageFile="~/ClientMaster.Master" Title="Training" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Training</h1>
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:CheckBox ID="chkActive" runat="server" Text="Current trainings only" Checked="true" AutoPostBack="true" />
    <asp:GridView ID="gvTraining" runat="server" AutoGenerateColumns="true" DataSourceID="dsTraining" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField Text="Remove" DataNavigateUrlFields="id,ContractID" DataNavigateUrlFormatString="RemoveTraining.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsTraining" runat="server" SelectCommand="SELECT t.ID AS id, t.ContractID, ISNULL(d.LastName+', '+d.FirstName+' '+ISNULL(d.MiddleName,'')+' '+ISNULL(d.Suffix,''), t.DriverName) AS Driver, tt.Name AS Topic, t.SpecificTopic AS [Specific topic], t.TrainingDate AS [Date], CASE WHEN t.Expires=1 THEN t.ExpireDate END AS Expires, t.TrainingStatus AS Status FROM Training t LEFT JOIN TrainingTopic tt ON tt.ID=t.TopicID LEFT JOIN Driver d ON d.ID=t.DriverID WHERE t.ContractID=@contractId AND (@activeOnly=0 OR ISNULL(t.Expires,0)=0 OR t.ExpireDate>=GETDATE()) ORDER BY t.TrainingDate DESC, t.ID DESC" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:ControlParameter Name="activeOnly" ControlID="chkActive" PropertyName="Checked" Type="Boolean" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
