<%@ Page Language="C#" Inherits="Погода_Web.WebForm1" %>
<!DOCTYPE html>
<html>
<head><title>Погода</title></head>
<body>
  <form id="form1" runat="server">
    <asp:Button ID="Button1" runat="server" />
    <br />
    <asp:TextBox ID="TextBox1" runat="server" Rows="12" Columns="60" />
    <br />
    <asp:Label ID="Label1" runat="server" />
  </form>
</body>
</html>
