<%@ Application Codebehind="Global.asax.vb" Inherits="Dice.Global" %>
