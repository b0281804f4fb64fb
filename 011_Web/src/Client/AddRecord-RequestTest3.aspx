<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RequestTest3" MasterPageFile="~/ClientMaster.Master" Title="RequestTest3" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phSubmitted" runat="server" Visible="false"><p>The test has been requested.</p></asp:PlaceHolder>
    <asp:Literal ID="txttest" runat="server" />
    <asp:PlaceHolder ID="phForm" runat="server">
    <div><label>Test Type Drug</label> <asp:DropDownList ID="ddlTestTypeDrug" runat="server" /></div>
    <div><label>Test Type Alcohol</label> <asp:DropDownList ID="ddlTestTypeAlcohol" runat="server" /></div>
    <div><label>Reason</label> <asp:DropDownList ID="ddlReason" runat="server" /></div>
    <div><label>Name First</label> <asp:TextBox ID="txtNameFirst" runat="server" /></div>
    <div><label>Name Middle</label> <asp:TextBox ID="txtNameMiddle" runat="server" /></div>
    <div><label>Name Last</label> <asp:TextBox ID="txtNameLast" runat="server" /></div>
    <div><label>DLNumber</label> <asp:TextBox ID="txtDLNumber" runat="server" /></div>
    <div><label>DLState</label> <web:StatePicker ID="ddlDLState" runat="server" /></div>
    <div><label>Date Birth</label> <asp:TextBox ID="txtDateBirth" runat="server" /></div>
    <div><label>Phone</label> <asp:TextBox ID="txtPhone" runat="server" /></div>
    <div><label>Phone2</label> <asp:TextBox ID="txtPhone2" runat="server" /></div>
    <div><label>Email</label> <asp:TextBox ID="txtEmail" runat="server" /></div>
    <div><label>Email CC</label> <asp:TextBox ID="txtEmailCC" runat="server" /></div>
    <div><label>Order Expires</label> <asp:TextBox ID="txtOrderExpires" runat="server" /></div>
    <div><label>Federal Agency</label> <asp:DropDownList ID="ddlFederalAgency" runat="server" /></div>
    <div><label>Observed Collection Required</label> <asp:DropDownList ID="ddlObservedCollectionRequired" runat="server" /></div>
    <div><label>Address</label> <asp:TextBox ID="txtAddress" runat="server" /></div>
    <div><label>City</label> <asp:TextBox ID="txtCity" runat="server" /></div>
    <div><label>State</label> <web:StatePicker ID="ddlState" runat="server" /></div>
    <div><label>Zip</label> <asp:TextBox ID="txtZip" runat="server" /></div>
    <div><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></div>
    <div><label>Test Date</label> <asp:TextBox ID="txtTestDate" runat="server" /></div>
    <div><label>Miles</label> <asp:TextBox ID="txtMiles" runat="server" /></div>
    <asp:CheckBox ID="chkECCF" runat="server" Text="ECCF" />
    <asp:CheckBox ID="chkAlcohol" runat="server" Text="Alcohol" />
    <asp:CheckBox ID="chkOutOfNetwork" runat="server" Text="OutOfNetwork" />
    <asp:CheckBox ID="chkOutOfNetworkAlcohol" runat="server" Text="OutOfNetworkAlcohol" />
    <asp:CheckBox ID="chkDOTPhysicalExam" runat="server" Text="DOTPhysicalExam" />
    <asp:Button ID="btnSearch" runat="server" Text="Search" />
    <asp:GridView ID="gvClinics" runat="server" AutoGenerateColumns="true" EmptyDataText="No records." />
    <asp:SqlDataSource ID="dsClinics" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
        <asp:Parameter Name="afterHoursTesting" />
        <asp:Parameter Name="breathAlcoholTesting" />
        <asp:Parameter Name="ContractID" />
        <asp:Parameter Name="DOTPhysicalExam" />
        <asp:Parameter Name="eCCF" />
        <asp:Parameter Name="latitude" />
        <asp:Parameter Name="longitude" />
        <asp:Parameter Name="miles" />
        <asp:Parameter Name="OutOfNetwork" />
        <asp:Parameter Name="OutOfNetworkAlcohol" />
        <asp:Parameter Name="ProviderReferenceID" />
        <asp:Parameter Name="radiusLat" />
        <asp:Parameter Name="radiusLong" />
        <asp:Parameter Name="RequestID" />
        <asp:Parameter Name="truckTrailerParkingAvailable" />
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:SqlDataSource ID="dsClinics2" runat="server" SelectCommand="" CancelSelectOnNullParameter="false">
      <SelectParameters>
      </SelectParameters>
    </asp:SqlDataSource>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    </asp:PlaceHolder>
</asp:Content>
