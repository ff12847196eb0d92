<%@ Page Language="C#" AutoEventWireup="false" Inherits="SampleToDeploy.WebForm1" %>
<html>
<head><title>WebForm1</title></head>
<body>
<form id="Form1" method="post" runat="server">
<p>
<asp:Image id="Image1" runat="server" ImageUrl="Images/Dino1.gif" /><asp:CheckBox id="cbDino1" runat="server" Text="Dino 1" />
<asp:Image id="Image2" runat="server" ImageUrl="Images/Dino2.gif" /><asp:CheckBox id="cbDino2" runat="server" Text="Dino 2" />
<asp:Image id="Image3" runat="server" ImageUrl="Images/Dino3.gif" /><asp:CheckBox id="cbDino3" runat="server" Text="Dino 3" />
<asp:Image id="Image4" runat="server" ImageUrl="Images/Dino4.gif" /><asp:CheckBox id="cbDino4" runat="server" Text="Dino 4" />
</p>
<p><asp:CheckBox id="cbFood" runat="server" Text="Food" /> <asp:Button id="btnBuy" runat="server" Text="Buy" /></p>
<p><asp:TextBox id="TextBox1" runat="server" TextMode="MultiLine" Rows="4" Columns="80" /></p>
</form>
</body>
</html>
