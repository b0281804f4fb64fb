<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.RequestTest" MasterPageFile="~/ClientMaster.Master" Title="RequestTest" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:PlaceHolder ID="phSubmitted" runat="server" Visible="false"><p>The test has been requested.</p></asp:PlaceHolder>
    <asp:Literal ID="txttest" runat="server" />
    <asp:PlaceHolder ID="phForm" runat="server">
    <div><label>Test Type</label> <asp:DropDownList ID="ddlTestType" runat="server" /></div>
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
    <div><label>Address2</label> <asp:TextBox ID="txtAddress2" runat="server" /></div>
    <div><label>City</label> <asp:TextBox ID="txtCity" runat="server" /></div>
    <div><label>State</label> <web:StatePicker ID="ddlState" runat="server" /></div>
    <div><label>Zip</label> <asp:TextBox ID="txtZip" runat="server" /></div>
    <div><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></div>
    <div><label>Test Date</label> <asp:TextBox ID="txtTestDate" runat="server" /></div>
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSubmit" runat="server" Text="Submit" />
    </asp:PlaceHolder>
</asp:Content>
