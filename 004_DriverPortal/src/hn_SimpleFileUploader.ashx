<%@ WebHandler Language="C#" Class="DriverPortal.hn_SimpleFileUploader" %>
