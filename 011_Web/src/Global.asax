<%@ Application Language="C#" Inherits="Web.Global_asax" %>
