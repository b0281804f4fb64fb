<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Training2" MasterPageFile="~/ClientMaster.Master" Title="Online training" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Online training</h1>
    <asp:PlaceHolder ID="phLMS" runat="server" Visible="false"><h2>Courses</h2></asp:PlaceHolder>
    <asp:PlaceHolder ID="phLMS2" runat="server" Visible="false"><p>Assign a course to a driver, or review it first.</p></asp:PlaceHolder>
    <asp:GridView ID="gvCourses" runat="server" AutoGenerateColumns="false" DataSourceID="dsCourses" EmptyDataText="No courses.">
        <Columns>
            <asp:BoundField DataField="Name" HeaderText="Course" />
            <asp:BoundField DataField="Description" HeaderText="Description" />
            <asp:HyperLinkField Text="Review" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="ReviewCourseLMS.aspx?tid={0}&amp;cid={1}" />
            <asp:HyperLinkField Text="Assign" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="AddTrainingLMS.aspx?tid={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsCourses" runat="server" CancelSelectOnNullParameter="false"
        SelectCommand="SELECT ID, Name, Description, @contractId AS ContractID FROM TrainingTopic WHERE ISNULL(LMS,0)=1 ORDER BY Name">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <h2>Assigned</h2>
    <asp:GridView ID="gvAssigned" runat="server" AutoGenerateColumns="false" DataSourceID="dsAssigned" EmptyDataText="No courses assigned.">
        <Columns>
            <asp:BoundField DataField="Driver" HeaderText="Driver" />
            <asp:BoundField DataField="Contract" HeaderText="Contract" />
            <asp:BoundField DataField="Course" HeaderText="Course" />
            <asp:BoundField DataField="Assigned" HeaderText="Assigned" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:BoundField DataField="Status" HeaderText="Status" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsAssigned" runat="server" CancelSelectOnNullParameter="false"
        SelectCommand="SELECT t.ID AS id, t.ContractID, t.DriverName AS Driver, cust.Name AS Contract, tt.Name AS Course, t.TrainingAssignedDate AS Assigned, t.TrainingStatus AS Status
            FROM Training t INNER JOIN TrainingTopic tt ON tt.ID=t.TopicID AND ISNULL(tt.LMS,0)=1
            INNER JOIN web_ClientContractsMap m ON m.contractId=t.ContractID AND m.clientId=@clientId
            LEFT JOIN ServiceContract sc ON sc.ID=t.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
            WHERE (t.ContractID=@contractId OR t.ContractID IN (SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId))
            AND ISNULL(t.TrainingStatus,'') NOT IN ('Complete','Completed','Passed')
            AND (@activeOnly=0 OR ISNULL(t.Expires,0)=0 OR t.ExpireDate>=GETDATE())
            ORDER BY t.TrainingAssignedDate DESC">
      <SelectParameters>
        <asp:Parameter Name="clientId" />
        <asp:Parameter Name="contractId" />
        <asp:ControlParameter Name="activeOnly" ControlID="chkActive" PropertyName="Checked" Type="Boolean" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:CheckBox ID="chkActive" runat="server" Text="Current assignments only" Checked="true" AutoPostBack="true" />
    <asp:Button ID="btnAdd" runat="server" Text="Add a training record" />
    <h2>Completed</h2>
    <asp:GridView ID="gvComplete" runat="server" AutoGenerateColumns="false" DataSourceID="dsComplete" EmptyDataText="No courses completed.">
        <Columns>
            <asp:BoundField DataField="Driver" HeaderText="Driver" />
            <asp:BoundField DataField="Contract" HeaderText="Contract" />
            <asp:BoundField DataField="Course" HeaderText="Course" />
            <asp:BoundField DataField="Completed" HeaderText="Completed" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:BoundField DataField="Score" HeaderText="Score" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsComplete" runat="server" CancelSelectOnNullParameter="false"
        SelectCommand="SELECT t.ID AS id, t.ContractID, t.DriverName AS Driver, cust.Name AS Contract, tt.Name AS Course, t.TrainingQuizDate AS Completed, t.TrainingScore AS Score
            FROM Training t INNER JOIN TrainingTopic tt ON tt.ID=t.TopicID AND ISNULL(tt.LMS,0)=1
            INNER JOIN web_ClientContractsMap m ON m.contractId=t.ContractID AND m.clientId=@clientId
            LEFT JOIN ServiceContract sc ON sc.ID=t.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
            WHERE (t.ContractID=@contractId OR t.ContractID IN (SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId))
            AND t.TrainingStatus IN ('Complete','Completed','Passed')
            ORDER BY t.TrainingQuizDate DESC">
      <SelectParameters>
        <asp:Parameter Name="clientId" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phLMS3" runat="server" Visible="false"></asp:PlaceHolder>
</asp:Content>
