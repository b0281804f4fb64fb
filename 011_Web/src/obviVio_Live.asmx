<%@ ServiceHost Language="C#" Service="Web.obviVio_Live" %>
