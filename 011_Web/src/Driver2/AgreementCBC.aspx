<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.AgreementCBC" MasterPageFile="~/Application2.Master" Title="AgreementCBC" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Agree</label> <web:YesNoPicker ID="ynAgree" runat="server" /></div>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgree" ErrorMessage="Please answer: Agree" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgree" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <asp:Repeater ID="rptFormerNames" runat="server"><ItemTemplate><div><asp:HiddenField ID="hidNameId" runat="server" /><label>Former Name</label> <asp:TextBox ID="txtName" runat="server" /> <label>Date Changed</label> <asp:TextBox ID="dtName" runat="server" /> <asp:LinkButton ID="btnRemoveName" runat="server" CausesValidation="false" OnClick="btnRemoveName_Click">Remove</asp:LinkButton></div></ItemTemplate></asp:Repeater>
    <asp:LinkButton ID="btnAddName" runat="server" CausesValidation="false">AddName</asp:LinkButton>
    <div><label>Social</label> <web:SocialBox ID="txtSocial" runat="server" /></div>
    <div><label>Birth</label> <asp:TextBox ID="dtBirth" runat="server" /></div>
    <div><label>Gender</label> <asp:DropDownList ID="ddlGender" runat="server"><asp:ListItem></asp:ListItem><asp:ListItem>Male</asp:ListItem><asp:ListItem>Female</asp:ListItem></asp:DropDownList></div>
    <div><label>License Number</label> <asp:TextBox ID="txtLicenseNumber" runat="server" /></div>
    <div><label>License State</label> <web:StatePicker ID="ddlLicenseState" runat="server" /></div>
    <asp:Repeater ID="rptAddresses" runat="server"><ItemTemplate><div><asp:HiddenField ID="hidAddressId" runat="server" /><label>Address</label> <asp:TextBox ID="txtAddress" runat="server" /> <label>City</label> <asp:TextBox ID="txtCity" runat="server" /> <label>State</label> <web:StatePicker ID="ddlState" runat="server" /> <label>Zip</label> <asp:TextBox ID="txtZip" runat="server" /> <label>Until</label> <asp:TextBox ID="dtUntil" runat="server" /> <asp:RequiredFieldValidator ID="valUntil" runat="server" ControlToValidate="dtUntil" ErrorMessage="Until is required for a past address." EnableClientScript="false" /> <asp:LinkButton ID="btnRemoveAddress" runat="server" CausesValidation="false" OnClick="btnRemoveAddress_Click">Remove</asp:LinkButton></div></ItemTemplate></asp:Repeater>
    <asp:LinkButton ID="btnAddAddress" runat="server" CausesValidation="false">AddAddress</asp:LinkButton>
    <div><label>Agree2</label> <web:YesNoPicker ID="ynAgree2" runat="server" /></div>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgree2" ErrorMessage="Please answer: Agree2" EnableClientScript="false" />
    <asp:CompareValidator runat="server" ControlToValidate="ynAgree2" Operator="Equal" ValueToCompare="True" ErrorMessage="You must agree to continue." EnableClientScript="false" />
</asp:Content>
