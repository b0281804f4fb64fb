<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.EditRoadsideInspection" MasterPageFile="~/ClientMaster.Master" Title="EditRoadsideInspection" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtDate" runat="server" />
    <asp:DropDownList ID="ddlDriver" runat="server" />
    <asp:DropDownList ID="ddlVehicle1" runat="server" />
    <asp:DropDownList ID="ddlVehicle2" runat="server" />
    <asp:DropDownList ID="ddlVehicle3" runat="server" />
    <asp:DropDownList ID="ddlLevel" runat="server" />
    <asp:TextBox ID="txtJurisdiction" runat="server" />
    <asp:CheckBox ID="chkInspection" runat="server" Text="Inspection" />
    <asp:CheckBox ID="chkViolation" runat="server" Text="Violation" />
    <asp:CheckBox ID="chkCorrectiveAction" runat="server" Text="CorrectiveAction" />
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
