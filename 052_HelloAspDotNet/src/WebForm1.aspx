<%@ Page AutoEventWireup="false" Codebehind="WebForm1.aspx.vb" Inherits="HelloAspDotNet.WebForm1" %>
<html>
  <body>
    <form id="Form1" method="post" runat="server">
      <asp:Button id="Button1" runat="server" Text="Button"></asp:Button>
    </form>
  </body>
</html>
