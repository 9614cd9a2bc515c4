<%@ WebService Language="vb" Codebehind="Service1.asmx.vb" Class="Dice.Service1" %>
