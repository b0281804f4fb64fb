<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SPHSubmittalForm" MasterPageFile="~/_Public.Master" Title="SPHSubmittalForm" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtName" runat="server" />
    <asp:TextBox ID="txtSSN" runat="server" />
    <asp:TextBox ID="txtEmploymentDates" runat="server" />
    <web:YesNoPicker ID="yn1" runat="server" />
    <asp:TextBox ID="txtEmploymentDatesCorrected" runat="server" />
    <web:YesNoPicker ID="yn2" runat="server" />
    <web:YesNoPicker ID="yn3" runat="server" />
    <web:YesNoPicker ID="yn4" runat="server" />
    <asp:DropDownList ID="ddlReasonLeft" runat="server" />
    <web:YesNoPicker ID="yn6" runat="server" />
    <web:YesNoPicker ID="yn7" runat="server" />
    <web:YesNoPicker ID="yn8" runat="server" />
    <asp:DropDownList ID="ddl9" runat="server" />
    <web:YesNoPicker ID="yn10" runat="server" />
    <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" />
    <asp:TextBox ID="txtByName" runat="server" />
    <asp:TextBox ID="txtByTitle" runat="server" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
