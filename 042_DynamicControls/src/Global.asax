<%@ Application Codebehind="Global.asax.cs" Inherits="DynamicControls.Global" %>
