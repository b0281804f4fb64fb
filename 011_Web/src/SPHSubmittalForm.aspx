<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SPHSubmittalForm" MasterPageFile="~/_Public.Master" Title="SPHSubmittalForm" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Safety performance history request</h1>
    <p>Please answer for the former employee below.</p>
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <div><label>SSN</label> <asp:TextBox ID="txtSSN" runat="server" /></div>
    <div><label>Employment Dates</label> <asp:TextBox ID="txtEmploymentDates" runat="server" /></div>
    <div><label>Are the dates of employment above correct?</label> <web:YesNoPicker ID="yn1" runat="server" /></div>
    <div><label>Employment Dates Corrected</label> <asp:TextBox ID="txtEmploymentDatesCorrected" runat="server" /></div>
    <div><label>Did the applicant drive a commercial motor vehicle for you?</label> <web:YesNoPicker ID="yn2" runat="server" /></div>
    <div><label>Was the applicant a safe and efficient driver?</label> <web:YesNoPicker ID="yn3" runat="server" /></div>
    <div><label>Was the applicant involved in any accidents while employed by you?</label> <web:YesNoPicker ID="yn4" runat="server" /></div>
    <div><label>Reason for leaving</label> <asp:DropDownList ID="ddlReasonLeft" runat="server">
        <asp:ListItem Value="">(choose)</asp:ListItem><asp:ListItem>Lay Off</asp:ListItem><asp:ListItem>Resignation</asp:ListItem>
        <asp:ListItem>Termination</asp:ListItem><asp:ListItem>Other</asp:ListItem>
    </asp:DropDownList></div>
    <div><label>Did the applicant have a verified positive drug test or an alcohol test of 0.04 or more?</label> <web:YesNoPicker ID="yn6" runat="server" /></div>
    <div><label>Did the applicant have any other violation of the alcohol rules?</label> <web:YesNoPicker ID="yn7" runat="server" /></div>
    <div><label>Did the applicant refuse a required test?</label> <web:YesNoPicker ID="yn8" runat="server" /></div>
    <div><label>If there was a violation, did the applicant complete a return-to-duty process?</label> <asp:DropDownList ID="ddl9" runat="server">
        <asp:ListItem Value="N/A">Not applicable</asp:ListItem><asp:ListItem>Yes</asp:ListItem><asp:ListItem>No</asp:ListItem>
    </asp:DropDownList></div>
    <div><label>Did the applicant violate any other company policy on drugs or alcohol?</label> <web:YesNoPicker ID="yn10" runat="server" /></div>
    <div><label>Comments</label> <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" /></div>
    <div><label>By Name</label> <asp:TextBox ID="txtByName" runat="server" /></div>
    <div><label>By Title</label> <asp:TextBox ID="txtByTitle" runat="server" /></div>
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
