<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RequestTest2" MasterPageFile="~/ClientMaster.Master" Title="RequestTest2" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phSubmitted" runat="server"></asp:PlaceHolder>
    <asp:Literal ID="txttest" runat="server" />
    <asp:PlaceHolder ID="phForm" runat="server"></asp:PlaceHolder>
    <asp:DropDownList ID="ddlTestTypeDrug" runat="server" />
    <asp:DropDownList ID="ddlTestTypeAlcohol" runat="server" />
    <asp:DropDownList ID="ddlReason" runat="server" />
    <asp:TextBox ID="txtNameFirst" runat="server" />
    <asp:TextBox ID="txtNameMiddle" runat="server" />
    <asp:TextBox ID="txtNameLast" runat="server" />
    <asp:TextBox ID="txtDLNumber" runat="server" />
    <web:StatePicker ID="ddlDLState" runat="server" />
    <asp:TextBox ID="txtDateBirth" runat="server" />
    <asp:TextBox ID="txtPhone" runat="server" />
    <asp:TextBox ID="txtPhone2" runat="server" />
    <asp:TextBox ID="txtEmail" runat="server" />
    <asp:TextBox ID="txtEmailCC" runat="server" />
    <asp:TextBox ID="txtOrderExpires" runat="server" />
    <asp:DropDownList ID="ddlFederalAgency" runat="server" />
    <asp:DropDownList ID="ddlObservedCollectionRequired" runat="server" />
    <asp:TextBox ID="txtAddress" runat="server" />
    <asp:TextBox ID="txtAddress2" runat="server" />
    <asp:TextBox ID="txtCity" runat="server" />
    <web:StatePicker ID="ddlState" runat="server" />
    <asp:TextBox ID="txtZip" runat="server" />
    <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" />
    <asp:TextBox ID="txtTestDate" runat="server" />
    <asp:TextBox ID="txtMiles" runat="server" />
    <asp:CheckBox ID="chkECCF" runat="server" Text="ECCF" />
    <asp:CheckBox ID="chkAlcohol" runat="server" Text="Alcohol" />
    <asp:Button ID="btnSearch" runat="server" Text="Search" />
    <asp:GridView ID="gvClinics" runat="server" AutoGenerateColumns="true" DataSourceID="dsClinics" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsClinics" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="afterHoursTesting" />
        <asp:Parameter Name="breathAlcoholTesting" />
        <asp:Parameter Name="ContractID" />
        <asp:Parameter Name="eCCF" />
        <asp:Parameter Name="latitude" />
        <asp:Parameter Name="longitude" />
        <asp:Parameter Name="miles" />
        <asp:Parameter Name="radiusLat" />
        <asp:Parameter Name="radiusLong" />
        <asp:Parameter Name="truckTrailerParkingAvailable" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
</asp:Content>
