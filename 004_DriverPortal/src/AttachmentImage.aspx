<%@ Page Language="C#" AutoEventWireup="false" Inherits="DriverPortal.AttachmentImage" %>
