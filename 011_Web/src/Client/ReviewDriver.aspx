<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.ReviewDriver" MasterPageFile="~/ClientMaster.Master" Title="ReviewDriver" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:HiddenField ID="hidAgencyId" runat="server" />
    <asp:Button ID="btnGet" runat="server" Text="Get" />
    <asp:TextBox ID="txtFirstName" runat="server" />
    <asp:TextBox ID="txtMiddleName" runat="server" />
    <asp:TextBox ID="txtLastName" runat="server" />
    <asp:TextBox ID="txtNameSuffix" runat="server" />
    <web:SocialBox ID="txtSocial" runat="server" />
    <asp:TextBox ID="dtBirth" runat="server" />
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="appId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
