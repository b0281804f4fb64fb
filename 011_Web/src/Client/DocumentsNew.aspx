<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DocumentsNew" MasterPageFile="~/ClientMaster.Master" Title="DocumentsNew" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litContext" runat="server" />
    <asp:Literal ID="litItemName" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDownload" runat="server" Text="Download" />
    <asp:Button ID="btnUploadDoc" runat="server" Text="Upload Doc" />
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="false" DataSourceID="dsDocs" DataKeyNames="ID" EmptyDataText="No documents.">
        <Columns>
            <asp:HyperLinkField HeaderText="Document" DataTextField="DocName" DataNavigateUrlFields="ID" DataNavigateUrlFormatString="../Document.aspx?context=DocumentNew&amp;id={0}" Target="_blank" />
            <asp:BoundField DataField="Category" HeaderText="Category" />
            <asp:BoundField DataField="SubCategory" HeaderText="Type" />
            <asp:BoundField DataField="EnteredDate" HeaderText="Uploaded" DataFormatString="{0:MM/dd/yyyy}" />
            <asp:BoundField DataField="UploadNotes" HeaderText="Notes" />
            <asp:HyperLinkField Text="Download" DataNavigateUrlFields="ID" DataNavigateUrlFormatString="../Document.aspx?context=DocumentNew&amp;id={0}" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="SELECT d.ID, d.DocName, ISNULL(c.Name,'') AS Category, ISNULL(s.Name,'') AS SubCategory, d.EnteredDate, d.UploadNotes FROM DocumentsNew d LEFT JOIN DocumentCatagoriesNew c ON c.id=d.CategoryID LEFT JOIN DocumentsSubCategory s ON s.ID=d.SubCategoryID WHERE d.ContractId=@ContractID AND (@CatID=0 OR d.CategoryID=@CatID) AND (@itemId=0 OR d.ItemID=@itemId) ORDER BY c.Name, d.DocName, d.ID" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="appid" />
        <asp:Parameter Name="CatID" />
        <asp:Parameter Name="ContractID" />
        <asp:Parameter Name="ctx" />
        <asp:Parameter Name="itemId" />
      </SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
