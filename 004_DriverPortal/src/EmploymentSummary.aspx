<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/Application.Master" Inherits="DriverPortal.EmploymentSummary" Title="Employment Summary" %>
<%@ MasterType VirtualPath="~/Application.Master" %>
<%@ Register Src="~/YesNoPicker.ascx" TagPrefix="dp" TagName="YesNoPicker" %>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <h2>Employment Summary</h2>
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
