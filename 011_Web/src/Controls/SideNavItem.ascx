<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.SideNavItem" %>

