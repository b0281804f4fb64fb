<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.CreateAccount" %>
<%@ Register TagPrefix="dp" Namespace="DriverPortal" Assembly="DriverPortal" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Driver Portal - Create account</title></head>
<body>
    <form runat="server">
        <h2>Create your driver account</h2>
        <asp:PlaceHolder ID="phIncomplete" runat="server" Visible="false"><p class="error">Please fill in every required field.</p></asp:PlaceHolder>
        <asp:PlaceHolder ID="phUserExists" runat="server" Visible="false"><p class="error">An account with this e-mail already exists.</p></asp:PlaceHolder>
        <asp:PlaceHolder ID="phDriverLicenseNotValid" runat="server" Visible="false"><p class="error">License number and/or state not found.</p></asp:PlaceHolder>
        <p><label>E-mail</label> <asp:TextBox ID="txtEmail" runat="server" /></p>
        <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ControlToValidate="txtEmail"
            ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" ErrorMessage="Enter a valid e-mail address." EnableClientScript="false" />
        <p><label>Password</label> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></p>
        <p><label>Confirm password</label> <asp:TextBox ID="txtPassword2" runat="server" TextMode="Password" /></p>
        <asp:CompareValidator ID="cvPassword2" runat="server" ControlToValidate="txtPassword" ControlToCompare="txtPassword2" ErrorMessage="The passwords do not match." EnableClientScript="false" />
        <p><label>First name</label> <asp:TextBox ID="txtNameFirst" runat="server" /></p>
        <p><label>Middle name</label> <asp:TextBox ID="txtNameMiddle" runat="server" /></p>
        <p><label>Last name</label> <asp:TextBox ID="txtNameLast" runat="server" /></p>
        <p><label>Suffix</label> <asp:TextBox ID="txtNameSuffix" runat="server" /></p>
        <p><label>Preferred first name</label> <asp:TextBox ID="txtNamePreferredFirst" runat="server" /></p>
        <p><label>Phone</label> <asp:TextBox ID="txtPhone" runat="server" /></p>
        <asp:PlaceHolder ID="phLicense" runat="server">
            <p><label>License number</label> <asp:TextBox ID="txtLicenseNumber" runat="server" /></p>
            <p><label>License state</label> <dp:StatePicker ID="ddlLicenseState" runat="server" /></p>
        </asp:PlaceHolder>
        <p>
            <asp:Button ID="btnCreate" runat="server" Text="Create account" />
            <asp:Button ID="btnCancel" runat="server" Text="Cancel" CausesValidation="false" />
        </p>
    </form>
</body>
</html>
