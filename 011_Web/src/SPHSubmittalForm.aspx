<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SPHSubmittalForm" MasterPageFile="~/_Public.Master" Title="SPHSubmittalForm" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <div><label>SSN</label> <asp:TextBox ID="txtSSN" runat="server" /></div>
    <div><label>Employment Dates</label> <asp:TextBox ID="txtEmploymentDates" runat="server" /></div>
    <div><label>1</label> <web:YesNoPicker ID="yn1" runat="server" /></div>
    <div><label>Employment Dates Corrected</label> <asp:TextBox ID="txtEmploymentDatesCorrected" runat="server" /></div>
    <div><label>2</label> <web:YesNoPicker ID="yn2" runat="server" /></div>
    <div><label>3</label> <web:YesNoPicker ID="yn3" runat="server" /></div>
    <div><label>4</label> <web:YesNoPicker ID="yn4" runat="server" /></div>
    <div><label>Reason Left</label> <asp:DropDownList ID="ddlReasonLeft" runat="server" /></div>
    <div><label>6</label> <web:YesNoPicker ID="yn6" runat="server" /></div>
    <div><label>7</label> <web:YesNoPicker ID="yn7" runat="server" /></div>
    <div><label>8</label> <web:YesNoPicker ID="yn8" runat="server" /></div>
    <div><label>9</label> <asp:DropDownList ID="ddl9" runat="server" /></div>
    <div><label>10</label> <web:YesNoPicker ID="yn10" runat="server" /></div>
    <div><label>Comments</label> <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" /></div>
    <div><label>By Name</label> <asp:TextBox ID="txtByName" runat="server" /></div>
    <div><label>By Title</label> <asp:TextBox ID="txtByTitle" runat="server" /></div>
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
