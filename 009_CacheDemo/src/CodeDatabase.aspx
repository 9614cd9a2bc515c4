<%@ Page AutoEventWireup="false" Codebehind="CodeDatabase.aspx.vb" Inherits="CacheDemo.CodeDatabase" %>
<html>
  <body>
    <form id="Form1" method="post" runat="server">
      <asp:Image id="Image1" runat="server"></asp:Image>
      <asp:Image id="Image2" runat="server"></asp:Image>
      <asp:Image id="Image3" runat="server"></asp:Image>
      <asp:Label id="Label1" runat="server">Language</asp:Label>
      <asp:DropDownList id="DropDownList1" runat="server"></asp:DropDownList>
      <asp:Label id="Label2" runat="server">Description</asp:Label>
      <asp:TextBox id="TextBox1" runat="server"></asp:TextBox>
      <asp:Button id="Button1" runat="server" Text="Search"></asp:Button>
      <asp:Label id="Label3" runat="server"></asp:Label>
    </form>
  </body>
</html>
