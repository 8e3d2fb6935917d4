<%@ Application Language="C#" Inherits="ElroLio.Global_asax" %>
