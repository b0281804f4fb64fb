<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SPHSubmittal" MasterPageFile="~/_Public.Master" Title="SPHSubmittal" %>
<%-- hand --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h1>Safety performance history request</h1>
    <p>Please answer for the former employee below.</p>
    <div><label>Name</label> <asp:TextBox ID="txtName" runat="server" /></div>
    <div><label>SSN</label> <asp:TextBox ID="txtSSN" runat="server" /></div>
    <div><label>Employment Dates</label> <asp:TextBox ID="txtEmploymentDates" runat="server" /></div>
    <div><label><input type="checkbox" id="yn1" runat="server" /> Are the dates of employment above correct?</label></div>
    <div><label>Employment Dates Corrected</label> <asp:TextBox ID="txtEmploymentDatesCorrected" runat="server" /></div>
    <div><label><input type="checkbox" id="yn2" runat="server" /> Did the applicant drive a commercial motor vehicle for you?</label></div>
    <div><label><input type="checkbox" id="yn3" runat="server" /> Was the applicant a safe and efficient driver?</label></div>
    <div><label><input type="checkbox" id="yn4" runat="server" /> Was the applicant involved in any accidents while employed by you?</label></div>
    <div><label>Reason for leaving</label> <asp:DropDownList ID="ddlReasonLeft" runat="server">
        <asp:ListItem Value="">(choose)</asp:ListItem><asp:ListItem>Lay Off</asp:ListItem><asp:ListItem>Resignation</asp:ListItem>
        <asp:ListItem>Termination</asp:ListItem><asp:ListItem>Other</asp:ListItem>
    </asp:DropDownList></div>
    <div><label><input type="checkbox" id="yn6" runat="server" /> Did the applicant have a verified positive drug test or an alcohol test of 0.04 or more?</label></div>
    <div><label><input type="checkbox" id="yn7" runat="server" /> Did the applicant have any other violation of the alcohol rules?</label></div>
    <div><label><input type="checkbox" id="yn8" runat="server" /> Did the applicant refuse a required test?</label></div>
    <div><label>If there was a violation, did the applicant complete a return-to-duty process?</label> <asp:DropDownList ID="ddl9" runat="server">
        <asp:ListItem Value="N/A">Not applicable</asp:ListItem><asp:ListItem>Yes</asp:ListItem><asp:ListItem>No</asp:ListItem>
    </asp:DropDownList></div>
    <div><label><input type="checkbox" id="yn10" runat="server" /> Did the applicant violate any other company policy on drugs or alcohol?</label></div>
    <div><label>Comments</label> <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" /></div>
    <div><label>By Name</label> <asp:TextBox ID="txtByName" runat="server" /></div>
    <div><label>By Title</label> <asp:TextBox ID="txtByTitle" runat="server" /></div>
    <asp:Button ID="btnSave" runat="server" Text="Save" />
</asp:Content>
