<%@ Application Inherits="SampleToDeploy.Global" Language="C#" %>
