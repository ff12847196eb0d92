<%@ WebService Class="UserService.User" %>
