<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.SendApplication" MasterPageFile="~/ClientMaster.Master" Title="SendApplication" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <asp:Literal ID="litId" runat="server" />
    <asp:Literal ID="litName" runat="server" />
    <asp:Literal ID="litSubmitted" runat="server" />
    <asp:PlaceHolder ID="phRequired" runat="server" Visible="false"><p class="error">Choose at least one service.</p></asp:PlaceHolder>
    <asp:CheckBox ID="chkBundle" runat="server" Text="Bundle" />
    <asp:CheckBox ID="chkAppReview" runat="server" Text="AppReview" />
    <asp:CheckBox ID="chkSPH" runat="server" Text="SPH" />
    <asp:CheckBox ID="chkMVR" runat="server" Text="MVR" />
    <asp:CheckBox ID="chkSubstanceTest" runat="server" Text="SubstanceTest" />
    <asp:CheckBox ID="chkPSP" runat="server" Text="PSP" />
    <asp:CheckBox ID="chkCriminalBackgroundDatabase" runat="server" Text="CriminalBackgroundDatabase" />
    <div><label>Requestor Name</label> <asp:TextBox ID="txtRequestorName" runat="server" /></div>
    <div><label>Requestor Title</label> <asp:TextBox ID="txtRequestorTitle" runat="server" /></div>
    <web:Signature ID="signature" runat="server" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
    <asp:Button ID="btnSubmit" runat="server" Text="Submit" />
</asp:Content>
