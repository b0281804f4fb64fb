<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.DocumentsUploads" MasterPageFile="~/ClientMaster.Master" Title="DocumentsUploads" %>
<%-- pretty --%>
<asp:Content ContentPlaceHolderID="phContent" runat="server">
    <div><label>Category</label> <asp:DropDownList ID="ddlCategory" runat="server" AutoPostBack="true" /></div>
    <div><label>Extra</label> <asp:DropDownList ID="ddlExtra" runat="server" /></div>
    <div><label>Sub Category</label> <asp:DropDownList ID="ddlSubCategory" runat="server" /></div>
    <div><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></div>
    <asp:PlaceHolder ID="phMarkDocumentsAsReviewed" runat="server"></asp:PlaceHolder>
    <asp:CheckBox ID="chkMarkDocumentAsReviewed" runat="server" Text="MarkDocumentAsReviewed" />
    <asp:CheckBox ID="chkActiveItemOnly" runat="server" Text="ActiveItemOnly" />
    <asp:Label ID="lblError" runat="server" />
    <asp:Button ID="btnUncategorizedDocs" runat="server" Text="Uncategorized Docs" />
    <asp:Button ID="btnOtherDocs" runat="server" Text="Other Docs" />
    <asp:Button ID="btnSave" runat="server" Text="Save" />
    <asp:PlaceHolder ID="phDocUploader" runat="server">
        <p>
            <input type="file" id="fileUpload" multiple="multiple" />
            <button type="button" onclick="uploadFiles()">Add files</button>
            <span id="uploadStatus"></span>
        </p>
        <script>
            function uploadFiles() {
                var files = document.getElementById('fileUpload').files, data = new FormData();
                for (var i = 0; i < files.length; i++) data.append('file' + i, files[i]);
                var x = new XMLHttpRequest();
                x.open('POST', 'hn_SimpleFileUploader.ashx');
                x.onload = function () { document.getElementById('uploadStatus').textContent = files.length + ' file(s) added'; };
                x.send(data);
            }
        </script>
    </asp:PlaceHolder>
</asp:Content>
