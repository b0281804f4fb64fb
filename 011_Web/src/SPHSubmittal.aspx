<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SPHSubmittal" MasterPageFile="~/_Public.Master" Title="SPHSubmittal" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <div><label>SSN</label> <asp:TextBox ID="txtSSN" runat="server" /></div>
    <div><label>Employment Dates</label> <asp:TextBox ID="txtEmploymentDates" runat="server" /></div>
    <input type="checkbox" id="yn1" runat="server" />
    <div><label>Employment Dates Corrected</label> <asp:TextBox ID="txtEmploymentDatesCorrected" runat="server" /></div>
    <input type="checkbox" id="yn2" runat="server" />
    <input type="checkbox" id="yn3" runat="server" />
    <input type="checkbox" id="yn4" runat="server" />
    <div><label>Reason Left</label> <asp:DropDownList ID="ddlReasonLeft" runat="server" /></div>
    <input type="checkbox" id="yn6" runat="server" />
    <input type="checkbox" id="yn7" runat="server" />
    <input type="checkbox" id="yn8" runat="server" />
    <div><label>9</label> <asp:DropDownList ID="ddl9" runat="server" /></div>
    <input type="checkbox" id="yn10" runat="server" />
    <div><label>Comments</label> <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" /></div>
    <div><label>By Name</label> <asp:TextBox ID="txtByName" runat="server" /></div>
    <div><label>By Title</label> <asp:TextBox ID="txtByTitle" runat="server" /></div>
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
