<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/Application.Master" Inherits="DriverPortal.EmploymentSummary2" Title="Employment Summary" %>
<%@ MasterType VirtualPath="~/Application.Master" %>
<%@ Register Src="~/YesNoPicker.ascx" TagPrefix="dp" TagName="YesNoPicker" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Employment Summary</h2>
    <p><asp:Label ID="lblMinYears" runat="server" CssClass="error" Visible="false" /></p>
    <p><asp:Button ID="btnAddEmployment" runat="server" Text="Add employment" CausesValidation="false" /></p>
    <asp:GridView ID="DocList" runat="server" AutoGenerateColumns="false">
        <Columns>
            <asp:BoundField DataField="Status" HeaderText="Status" />
            <asp:BoundField DataField="Note" HeaderText="Employer / note" />
            <asp:BoundField DataField="StartDate" HeaderText="From" DataFormatString="{0:d}" />
            <asp:BoundField DataField="EndDate" HeaderText="To" DataFormatString="{0:d}" />
        </Columns>
    </asp:GridView>
    <p>I certify that this employment history is complete and correct: <dp:YesNoPicker ID="ynAgree" runat="server" /></p>
    <asp:RequiredFieldValidator runat="server" ControlToValidate="ynAgree" ErrorMessage="Please answer: I certify that this employment history is complete and correct" Display="Dynamic" EnableClientScript="false" />
    <asp:CustomValidator ID="validateChkAgree" runat="server" ControlToValidate="ynAgree" OnServerValidate="validateChkAgree_ServerValidate"
        ErrorMessage="Please confirm your employment history." Display="Dynamic" />
</asp:Content>
