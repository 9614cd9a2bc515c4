<%@ Page AutoEventWireup="false" Codebehind="WebForm1.aspx.cs" Inherits="DynamicControls.WebForm1" %>
<html>
  <body>
    <form id="Form1" method="post" runat="server">
      <asp:TextBox id="TextBox1" runat="server"></asp:TextBox>
      <asp:Button id="Button1" runat="server" Text="Button"></asp:Button>
      <asp:Button id="Button2" runat="server" Text="Button"></asp:Button>
      <asp:PlaceHolder id="PlaceHolder1" runat="server"></asp:PlaceHolder>
    </form>
  </body>
</html>
