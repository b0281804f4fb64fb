<%@ ServiceHost Language="C#" Service="Web.obviVio" %>
