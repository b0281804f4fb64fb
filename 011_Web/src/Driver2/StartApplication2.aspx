<%@ Page Language="C#" AutoEventWireup="false" Inherits="Web.StartApplication" Title="Start an application" %>
