<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RequestTest4" MasterPageFile="~/ClientMaster.Master" Title="RequestTest4" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Request a drug or alcohol test</h1>
    <asp:PlaceHolder ID="phSubmitted" runat="server" Visible="false"><p>The test has been requested.</p></asp:PlaceHolder>
    <asp:Literal ID="txttest" runat="server" />
    <asp:PlaceHolder ID="phForm" runat="server">
    <div><label>Test</label> <asp:DropDownList ID="ddlTestTypeDrug" runat="server" AutoPostBack="true">
        <asp:ListItem Value="None">(no drug test)</asp:ListItem>
        <asp:ListItem Value="TCDOTU" Selected="True">DOT drug test (urine)</asp:ListItem>
        <asp:ListItem Value="TCDOTBAT">DOT breath alcohol test</asp:ListItem>
        <asp:ListItem Value="TCDOTUBAT">DOT drug and breath alcohol tests</asp:ListItem>
        <asp:ListItem Value="TC5UDOTLIKE">Non-DOT 5 panel (urine)</asp:ListItem>
        <asp:ListItem Value="TC10UOXYMDMA">Non-DOT 10 panel (urine)</asp:ListItem>
        <asp:ListItem Value="TCSALC">Alcohol test (non-DOT)</asp:ListItem>
    </asp:DropDownList></div>
    <div><label>Reason</label> <asp:DropDownList ID="ddlReason" runat="server" AutoPostBack="true" /></div>
    <div><label>Federal agency</label> <asp:DropDownList ID="ddlFederalAgency" runat="server">
        <asp:ListItem>FMCSA</asp:ListItem><asp:ListItem>FAA</asp:ListItem><asp:ListItem>FRA</asp:ListItem>
        <asp:ListItem>FTA</asp:ListItem><asp:ListItem>PHMSA</asp:ListItem><asp:ListItem>USCG</asp:ListItem>
    </asp:DropDownList></div>
    <div><label>Observed collection</label> <asp:DropDownList ID="ddlObservedCollectionRequired" runat="server">
        <asp:ListItem Value="0">No</asp:ListItem><asp:ListItem Value="1">Yes</asp:ListItem>
    </asp:DropDownList></div>
    <div><label>Driver</label> <asp:DropDownList ID="ddlDriver" runat="server" AutoPostBack="true" /></div>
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
    <div><label>Address</label> <asp:DropDownList ID="ddlAddressSource" runat="server" AutoPostBack="true">
        <asp:ListItem Value="Manual">Enter an address</asp:ListItem><asp:ListItem Value="Company">Company address</asp:ListItem>
        <asp:ListItem Value="Driver">Driver's address</asp:ListItem>
    </asp:DropDownList></div>
    <div><label>Address</label> <asp:TextBox ID="txtAddress" runat="server" /></div>
    <div><label>City</label> <asp:TextBox ID="txtCity" runat="server" /></div>
    <div><label>State</label> <web:StatePicker ID="ddlState" runat="server" /></div>
    <div><label>Zip</label> <asp:TextBox ID="txtZip" runat="server" /></div>
    <div><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></div>
    <div><label>Miles</label> <asp:TextBox ID="txtMiles" runat="server" /></div>
    <asp:CheckBox ID="chkECCF" runat="server" Text="ECCF" />
    <asp:CheckBox ID="chkOutOfNetwork" runat="server" Text="OutOfNetwork" />
    <asp:CheckBox ID="chkOutOfNetworkAlcohol" runat="server" Text="OutOfNetworkAlcohol" />
    <asp:CheckBox ID="chkDOTPhysicalExam" runat="server" Text="DOTPhysicalExam" />
    <asp:CheckBox ID="chkPreferredClinics" runat="server" Text="PreferredClinics" />
    <asp:Button ID="btnSearch" runat="server" Text="Search" />
    <asp:GridView ID="gvClinics" runat="server" AutoGenerateColumns="false" EmptyDataText="No collection sites found.">
        <Columns>
            <asp:BoundField DataField="Name" HeaderText="Collection site" />
            <asp:BoundField DataField="Address1" HeaderText="Address" />
            <asp:BoundField DataField="CityStateZip" HeaderText="City" />
            <asp:BoundField DataField="Phone1" HeaderText="Phone" />
            <asp:BoundField DataField="Hours" HeaderText="Hours" />
            <asp:BoundField DataField="miDelta" HeaderText="Miles" />
            <asp:BoundField DataField="OverageFee" HeaderText="Overage fee" />
            <asp:TemplateField><ItemTemplate>
                <asp:Button ID="btnSelect" runat="server" Text="Select" CommandName="SelectVendor" CommandArgument='<%# Eval("CommandData") %>' CausesValidation="false" />
            </ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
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
    </asp:PlaceHolder>
</asp:Content>
