<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/SiteMaster.Master" Inherits="DriverPortal.Dashboard2" Title="Driver Portal" %>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Welcome, <asp:Label ID="lblName" runat="server" /></h2>
    <h3>Your trainings</h3>
    <asp:Repeater ID="rptTrainings" runat="server">
        <ItemTemplate><p><a href="/LMS/Training.aspx?id=<%# Eval("ID") %>"><%# Eval("Name") %></a> <%# Eval("TrainingStatus") %></p></ItemTemplate>
    </asp:Repeater>
    <asp:PlaceHolder ID="phNoTrainings" runat="server" Visible="false"><p>No training is assigned to you.</p></asp:PlaceHolder>
    <h3>Documents</h3>
    <p><a href="/DocUpload.aspx">Upload documents</a></p>
    <h3>Employment application</h3>
    <p><a href="/Default.aspx">Your applications</a></p>
</asp:Content>
