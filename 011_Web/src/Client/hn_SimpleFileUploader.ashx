<%@ WebHandler Language="C#" Class="Web.hn_SimpleFileUploader" %>
