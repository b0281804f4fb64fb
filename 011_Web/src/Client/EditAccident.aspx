<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditAccident" MasterPageFile="~/ClientMaster.Master" Title="EditAccident" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtDate" runat="server" />
    <asp:DropDownList ID="ddlDriver" runat="server" />
    <asp:DropDownList ID="ddlVehicle1" runat="server" />
    <asp:DropDownList ID="ddlVehicle2" runat="server" />
    <asp:DropDownList ID="ddlVehicle3" runat="server" />
    <asp:TextBox ID="txtCityState" runat="server" />
    <asp:TextBox ID="txtInjured" runat="server" />
    <asp:TextBox ID="txtFatal" runat="server" />
    <asp:CheckBox ID="chkTowed" runat="server" Text="Towed" />
    <asp:CheckBox ID="chkHazmat" runat="server" Text="Hazmat" />
    <asp:CheckBox ID="chkAccident" runat="server" Text="Accident" />
    <asp:CheckBox ID="chkCited" runat="server" Text="Cited" />
    <asp:CheckBox ID="chkPostAccident" runat="server" Text="PostAccident" />
    <asp:TextBox ID="txtDescription" runat="server" TextMode="MultiLine" />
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
