<%@ Page AutoEventWireup="false" Codebehind="WebForm1.aspx.vb" Inherits="CacheDemo.WebForm1" %>
<html>
  <body>
    <form id="Form1" method="post" runat="server">
      <asp:DataGrid id="DataGrid1" runat="server" AllowSorting="True" AllowPaging="True"></asp:DataGrid>
      <asp:Label id="Label1" runat="server"></asp:Label>
      <asp:PlaceHolder id="PlaceHolder1" runat="server"></asp:PlaceHolder>
    </form>
  </body>
</html>
