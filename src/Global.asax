<%@ Application Inherits="jQueryExtensions.Global_asax" %>
