<%@ Application Inherits="RemoteUserData.Global" %>
