<%@ Application Language="C#" Inherits="DriverPortal.Global_asax" %>
