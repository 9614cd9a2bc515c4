<%@ Application Codebehind="Global.asax.vb" Inherits="HelloAspDotNet.Global" %>
