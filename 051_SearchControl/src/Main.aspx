<%@ Page AutoEventWireup="false" Codebehind="Main.aspx.vb" Inherits="SearchControl.Main" %>
<html>
  <body>
    <form id="Form1" method="post" runat="server">
    </form>
  </body>
</html>
