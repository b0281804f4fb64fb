<%@ Page Language="C#" AutoEventWireup="false" MasterPageFile="~/SiteMaster.Master" Inherits="DriverPortal.DocUpload" Title="Upload documents" %>
<%@ MasterType VirtualPath="~/SiteMaster.Master" %>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Upload documents <asp:Label ID="lblContractName" runat="server" /></h2>
    <p><label>Category</label> <asp:DropDownList ID="ddlCategory" runat="server" /></p>
    <p><label>Sub-category</label> <asp:DropDownList ID="ddlSubCategory" runat="server" /></p>
    <p><label>Driver</label> <asp:DropDownList ID="ddlExtra" runat="server" /></p>
    <p><label>Notes</label> <asp:TextBox ID="txtNotes" runat="server" TextMode="MultiLine" /></p>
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
                x.open('POST', '/hn_SimpleFileUploader.ashx');
                x.onload = function () { document.getElementById('uploadStatus').textContent = files.length + ' file(s) added'; };
                x.send(data);
            }
        </script>
    </asp:PlaceHolder>
    <p><asp:Button ID="btnSave" runat="server" Text="Save" /></p>
    <p><asp:Label ID="lblError" runat="server" /></p>
</asp:Content>
