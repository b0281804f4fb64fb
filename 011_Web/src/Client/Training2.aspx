<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Training2" MasterPageFile="~/ClientMaster.Master" Title="Training2" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phLMS" runat="server"></asp:PlaceHolder>
    <asp:PlaceHolder ID="phLMS2" runat="server"></asp:PlaceHolder>
    <asp:GridView ID="gvCourses" runat="server" AutoGenerateColumns="true" DataSourceID="dsCourses" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsCourses" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:GridView ID="gvAssigned" runat="server" AutoGenerateColumns="true" DataSourceID="dsAssigned" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsAssigned" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="clientId" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:CheckBox ID="chkActive" runat="server" Text="Active" />
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:GridView ID="gvComplete" runat="server" AutoGenerateColumns="true" DataSourceID="dsComplete" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsComplete" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="clientId" />
        <asp:Parameter Name="contractId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:PlaceHolder ID="phLMS3" runat="server"></asp:PlaceHolder>
</asp:Content>
