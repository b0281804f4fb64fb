<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SendPreEmploymentMVR" MasterPageFile="~/ClientMaster.Master" Title="SendPreEmploymentMVR" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litId" runat="server" />
    <asp:Literal ID="litName" runat="server" />
    <asp:Literal ID="litSubmitted" runat="server" />
    <asp:PlaceHolder ID="phRequired" runat="server" Visible="false"><p class="error">Choose at least one service, or only add the applicant to the driver list.</p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phRequired2" runat="server" Visible="false"><p class="error">Enter the hire date to add the applicant to the driver list.</p></asp:PlaceHolder>
    <asp:CheckBox ID="chkBundle" runat="server" Text="Bundle" />
    <asp:CheckBox ID="chkBundle2" runat="server" Text="Bundle2" />
    <asp:CheckBox ID="chkBundle6" runat="server" Text="Bundle6" />
    <asp:CheckBox ID="chkBundle3" runat="server" Text="Bundle3" />
    <asp:CheckBox ID="chkBundle5" runat="server" Text="Bundle5" />
    <asp:CheckBox ID="chkBundle4" runat="server" Text="Bundle4" />
    <asp:CheckBox ID="chkSPH" runat="server" Text="SPH" />
    <asp:CheckBox ID="chkMVR" runat="server" Text="MVR" />
    <asp:CheckBox ID="chkSubstanceTest" runat="server" Text="SubstanceTest" />
    <asp:CheckBox ID="chkPSP" runat="server" Text="PSP" />
    <asp:CheckBox ID="chkCriminalBackgroundDatabase" runat="server" Text="CriminalBackgroundDatabase" />
    <asp:CheckBox ID="chkDACH" runat="server" Text="DACH" />
    <asp:CheckBox ID="chkAddApplicantToDriverList" runat="server" Text="Add the applicant to the driver list" AutoPostBack="true" />
    <asp:PlaceHolder ID="phAddApplicanttoDriverList" runat="server"></asp:PlaceHolder>
    <asp:CheckBox ID="chkAddApplicantToDriverListAck" runat="server" Text="AddApplicantToDriverListAck" />
    <div><label>Hire Date</label> <asp:TextBox ID="txtHireDate" runat="server" /></div>
    <div><label>CDL</label> <asp:DropDownList ID="cmbCDL" runat="server"><asp:ListItem Value="True">Yes</asp:ListItem><asp:ListItem Value="False">No</asp:ListItem></asp:DropDownList></div>
    <div><label>Applicant Notes</label> <asp:TextBox ID="txtApplicantNotes" runat="server" TextMode="MultiLine" /></div>
    <div><label>Requestor Name</label> <asp:TextBox ID="txtRequestorName" runat="server" /></div>
    <div><label>Requestor Title</label> <asp:TextBox ID="txtRequestorTitle" runat="server" /></div>
    <web:Signature ID="signature" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSubmit" runat="server" Text="Submit" />
</asp:Content>
