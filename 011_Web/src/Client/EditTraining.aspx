<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditTraining" MasterPageFile="~/ClientMaster.Master" Title="EditTraining" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:DropDownList ID="ddlDriver" runat="server" />
    <asp:TextBox ID="txtDriverName" runat="server" />
    <asp:DropDownList ID="ddlTopic" runat="server" />
    <asp:TextBox ID="txtSpecificTopic" runat="server" />
    <asp:TextBox ID="txtDate" runat="server" />
    <asp:CheckBox ID="chkExpires" runat="server" Text="Expires" />
    <asp:TextBox ID="txtExpires" runat="server" />
    <asp:CheckBox ID="chkQuiz" runat="server" Text="Quiz" />
    <asp:TextBox ID="txtQuiz" runat="server" />
    <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" />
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
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="SELECT d.ID, d.DocName, ISNULL(c.Name,'') AS Category, ISNULL(s.Name,'') AS SubCategory, d.EnteredDate, d.UploadNotes FROM DocumentsNew d LEFT JOIN DocumentCatagoriesNew c ON c.id=d.CategoryID LEFT JOIN DocumentsSubCategory s ON s.ID=d.SubCategoryID WHERE d.CategoryID=@CatID AND d.ItemID=@ItemId ORDER BY d.DocName, d.ID" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="CatID" />
        <asp:Parameter Name="ItemId" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnDownloadAll" runat="server" Text="Download All" />
    <asp:Button ID="btnUploadDoc" runat="server" Text="Upload Doc" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
