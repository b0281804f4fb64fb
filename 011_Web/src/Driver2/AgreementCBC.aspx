<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AgreementCBC" MasterPageFile="~/Application2.Master" Title="AgreementCBC" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Agree</label> <web:YesNoPicker ID="ynAgree" runat="server" /></div>
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <asp:Repeater ID="rptFormerNames" runat="server"><ItemTemplate><div><%# Container.DataItem %></div></ItemTemplate></asp:Repeater>
    <asp:LinkButton ID="btnAddName" runat="server" CausesValidation="false">AddName</asp:LinkButton>
    <div><label>Social</label> <web:SocialBox ID="txtSocial" runat="server" /></div>
    <div><label>Birth</label> <asp:TextBox ID="dtBirth" runat="server" /></div>
    <div><label>Gender</label> <asp:DropDownList ID="ddlGender" runat="server" /></div>
    <div><label>License Number</label> <asp:TextBox ID="txtLicenseNumber" runat="server" /></div>
    <div><label>License State</label> <web:StatePicker ID="ddlLicenseState" runat="server" /></div>
    <asp:Repeater ID="rptAddresses" runat="server"><ItemTemplate><div><%# Container.DataItem %></div></ItemTemplate></asp:Repeater>
    <asp:LinkButton ID="btnAddAddress" runat="server" CausesValidation="false">AddAddress</asp:LinkButton>
    <div><label>Agree2</label> <web:YesNoPicker ID="ynAgree2" runat="server" /></div>
</asp:Content>
