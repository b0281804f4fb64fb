<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AgreementCBC" MasterPageFile="~/Application2.Master" Title="AgreementCBC" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <web:YesNoPicker ID="ynAgree" runat="server" />
    <asp:TextBox ID="txtName" runat="server" />
    <asp:Repeater ID="rptFormerNames" runat="server"><ItemTemplate><div><%# Container.DataItem %></div></ItemTemplate></asp:Repeater>
    <asp:LinkButton ID="btnAddName" runat="server" CausesValidation="false">AddName</asp:LinkButton>
    <web:SocialBox ID="txtSocial" runat="server" />
    <asp:TextBox ID="dtBirth" runat="server" />
    <asp:DropDownList ID="ddlGender" runat="server" />
    <asp:TextBox ID="txtLicenseNumber" runat="server" />
    <web:StatePicker ID="ddlLicenseState" runat="server" />
    <asp:Repeater ID="rptAddresses" runat="server"><ItemTemplate><div><%# Container.DataItem %></div></ItemTemplate></asp:Repeater>
    <asp:LinkButton ID="btnAddAddress" runat="server" CausesValidation="false">AddAddress</asp:LinkButton>
    <web:YesNoPicker ID="ynAgree2" runat="server" />
</asp:Content>
