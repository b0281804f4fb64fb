<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SafetyScores" MasterPageFile="~/ClientMaster.Master" Title="Safety scores" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Safety scores</h1>
    <p><a href="EditSafetyScore.aspx" class="cid">Add safety scores</a></p>
    <asp:GridView ID="gvScores" runat="server" AutoGenerateColumns="false" DataSourceID="dsScores" EmptyDataText="No records.">
        <Columns>
            <asp:HyperLinkField HeaderText="Date" DataTextField="ScoreDate" DataTextFormatString="{0:MM/dd/yyyy}" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="EditSafetyScore.aspx?id={0}&amp;cid={1}" />
            <asp:BoundField DataField="Score1" HeaderText="Score 1" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score7" HeaderText="Score 7" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score2" HeaderText="Score 2" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score5" HeaderText="Score 5" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score4" HeaderText="Score 4" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score6" HeaderText="Score 6" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score3" HeaderText="Score 3" />
            <asp:TemplateField />
            <asp:BoundField DataField="Score8" HeaderText="Score 8" />
            <asp:TemplateField />
            <asp:BoundField DataField="Notes" HeaderText="Notes" />
            <asp:HyperLinkField Text="Move" DataNavigateUrlFields="ID,ContractID" DataNavigateUrlFormatString="MoveSafetyScore.aspx?id={0}&amp;cid={1}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsScores" runat="server" CancelSelectOnNullParameter="false"
        SelectCommand="SELECT ID, ContractID, ScoreDate, Score1, Score2, Score3, Score4, Score5, Score6, Score7, Score8, Notes FROM SafetyScore WHERE ContractID=@contractId ORDER BY ScoreDate DESC, ID DESC">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
