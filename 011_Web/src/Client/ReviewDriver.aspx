<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ReviewDriver" MasterPageFile="~/ClientMaster.Master" Title="ReviewDriver" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:HiddenField ID="hidAgencyId" runat="server" />
    <asp:Button ID="btnGet" runat="server" Text="Get" />
    <div><label>First Name</label> <asp:TextBox ID="txtFirstName" runat="server" /></div>
    <div><label>Middle Name</label> <asp:TextBox ID="txtMiddleName" runat="server" /></div>
    <div><label>Last Name</label> <asp:TextBox ID="txtLastName" runat="server" /></div>
    <div><label>Name Suffix</label> <asp:TextBox ID="txtNameSuffix" runat="server" /></div>
    <div><label>Social</label> <web:SocialBox ID="txtSocial" runat="server" /></div>
    <div><label>Birth</label> <asp:TextBox ID="dtBirth" runat="server" /></div>
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="SELECT pdf.id, pdf.pageFileName, pdf.pageTitle, '../Document.aspx?context=Application&amp;id=' + CAST(pdf.id AS varchar(20)) AS pageUrl FROM web_DriverApplicationPdf pdf WHERE pdf.appId=@appId ORDER BY pdf.id" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="appId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
