<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RequestTest4" MasterPageFile="~/ClientMaster.Master" Title="RequestTest4" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phSubmitted" runat="server"></asp:PlaceHolder>
    <asp:Literal ID="txttest" runat="server" />
    <asp:PlaceHolder ID="phForm" runat="server"></asp:PlaceHolder>
    <asp:DropDownList ID="ddlTestTypeDrug" runat="server" />
    <asp:DropDownList ID="ddlReason" runat="server" />
    <asp:DropDownList ID="ddlFederalAgency" runat="server" />
    <asp:DropDownList ID="ddlObservedCollectionRequired" runat="server" />
    <asp:DropDownList ID="ddlDriver" runat="server" />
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
    <asp:DropDownList ID="ddlAddressSource" runat="server" />
    <asp:TextBox ID="txtAddress" runat="server" />
    <asp:TextBox ID="txtCity" runat="server" />
    <web:StatePicker ID="ddlState" runat="server" />
    <asp:TextBox ID="txtZip" runat="server" />
    <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" />
    <asp:TextBox ID="txtMiles" runat="server" />
    <asp:CheckBox ID="chkECCF" runat="server" Text="ECCF" />
    <asp:CheckBox ID="chkOutOfNetwork" runat="server" Text="OutOfNetwork" />
    <asp:CheckBox ID="chkOutOfNetworkAlcohol" runat="server" Text="OutOfNetworkAlcohol" />
    <asp:CheckBox ID="chkDOTPhysicalExam" runat="server" Text="DOTPhysicalExam" />
    <asp:CheckBox ID="chkPreferredClinics" runat="server" Text="PreferredClinics" />
    <asp:Button ID="btnSearch" runat="server" Text="Search" />
    <asp:GridView ID="gvClinics" runat="server" AutoGenerateColumns="true" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsClinics" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="afterHoursTesting" />
        <asp:Parameter Name="ContractID" />
        <asp:Parameter Name="DOTPhysicalExam" />
        <asp:Parameter Name="eCCF" />
        <asp:Parameter Name="latitude" />
        <asp:Parameter Name="longitude" />
        <asp:Parameter Name="miles" />
        <asp:Parameter Name="OutOfNetwork" />
        <asp:Parameter Name="OutOfNetworkAlcohol" />
        <asp:Parameter Name="PreferredOnly" />
        <asp:Parameter Name="ProviderReferenceID" />
        <asp:Parameter Name="radiusLat" />
        <asp:Parameter Name="radiusLong" />
        <asp:Parameter Name="RequestID" />
        <asp:Parameter Name="TestTypeID" />
        <asp:Parameter Name="TestTypeID2" />
        <asp:Parameter Name="truckTrailerParkingAvailable" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:SqlDataSource ID="dsClinics2" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
</asp:Content>
