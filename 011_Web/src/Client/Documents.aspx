<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.Documents" MasterPageFile="~/ClientMaster.Master" Title="Documents" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litContext" runat="server" />
    <asp:Literal ID="litItemName" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="SELECT pdf.pageTitle AS [Page], '../Document.aspx?context=Application&amp;id=' + CAST(pdf.id AS varchar(20)) AS pageUrl FROM web_DriverApplicationPdf pdf WHERE pdf.appId=@appId ORDER BY pdf.id" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="appId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
