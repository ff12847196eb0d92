<%@ Application Inherits="UserService.Global" %>
