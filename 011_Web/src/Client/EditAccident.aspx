<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditAccident" MasterPageFile="~/ClientMaster.Master" Title="EditAccident" %>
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
    <asp:GridView ID="gvDocs" runat="server" AutoGenerateColumns="true" DataSourceID="dsDocs" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsDocs" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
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
