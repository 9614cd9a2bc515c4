<%@ Application Codebehind="Global.asax.vb" Inherits="CacheDemo.Global" %>
