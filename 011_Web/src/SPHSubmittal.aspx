<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SPHSubmittal" MasterPageFile="~/_Public.Master" Title="SPHSubmittal" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:TextBox ID="txtName" runat="server" />
    <asp:TextBox ID="txtSSN" runat="server" />
    <asp:TextBox ID="txtEmploymentDates" runat="server" />
    <input type="checkbox" id="yn1" runat="server" />
    <asp:TextBox ID="txtEmploymentDatesCorrected" runat="server" />
    <input type="checkbox" id="yn2" runat="server" />
    <input type="checkbox" id="yn3" runat="server" />
    <input type="checkbox" id="yn4" runat="server" />
    <asp:DropDownList ID="ddlReasonLeft" runat="server" />
    <input type="checkbox" id="yn6" runat="server" />
    <input type="checkbox" id="yn7" runat="server" />
    <input type="checkbox" id="yn8" runat="server" />
    <asp:DropDownList ID="ddl9" runat="server" />
    <input type="checkbox" id="yn10" runat="server" />
    <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" />
    <asp:TextBox ID="txtByName" runat="server" />
    <asp:TextBox ID="txtByTitle" runat="server" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
