<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/SiteMaster.Master" Inherits="DriverPortal.TrainingQuiz" EnableEventValidation="false" Title="Training quiz" %>
<%@ MasterType VirtualPath="~/SiteMaster.Master" %>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2><asp:Label ID="lblTopic" runat="server" /></h2>
    <asp:Label ID="lblTopicID" runat="server" Style="display:none" />
    <h3><asp:Label ID="lblQuestionHeader" runat="server" /></h3>
    <p><asp:Label ID="lblQuestion" runat="server" /></p>
    <asp:Label ID="lblQuestionID" runat="server" Style="display:none" />
    <asp:PlaceHolder ID="phAnswer1" runat="server"><p><asp:RadioButton ID="rbAnswer1" runat="server" GroupName="answer" /><asp:Label ID="lblAnserID1" runat="server" Style="display:none" /></p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phAnswer2" runat="server"><p><asp:RadioButton ID="rbAnswer2" runat="server" GroupName="answer" /><asp:Label ID="lblAnserID2" runat="server" Style="display:none" /></p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phAnswer3" runat="server"><p><asp:RadioButton ID="rbAnswer3" runat="server" GroupName="answer" /><asp:Label ID="lblAnserID3" runat="server" Style="display:none" /></p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phAnswer4" runat="server"><p><asp:RadioButton ID="rbAnswer4" runat="server" GroupName="answer" /><asp:Label ID="lblAnserID4" runat="server" Style="display:none" /></p></asp:PlaceHolder>
    <asp:PlaceHolder ID="phAnswer5" runat="server"><p><asp:RadioButton ID="rbAnswer5" runat="server" GroupName="answer" /><asp:Label ID="lblAnserID5" runat="server" Style="display:none" /></p></asp:PlaceHolder>
    <p>
        <asp:Button ID="btnBackToVideo" runat="server" Text="Back to video" />
        <asp:Button ID="btnBack" runat="server" Text="Back" />
        <asp:Button ID="btnNext" runat="server" Text="Next" />
    </p>
</asp:Content>
