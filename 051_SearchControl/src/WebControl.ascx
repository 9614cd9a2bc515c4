<%@ Control AutoEventWireup="false" Codebehind="WebControl.ascx.vb" Inherits="SearchControl.SearchControl" %>
<asp:DropDownList id="DropDownList1" runat="server" AutoPostBack="True"></asp:DropDownList>
<asp:TextBox id="TextBox1" runat="server"></asp:TextBox>
<asp:Button id="Button1" runat="server" Text="Search"></asp:Button>
<asp:DataGrid id="DataGrid1" runat="server"></asp:DataGrid>
