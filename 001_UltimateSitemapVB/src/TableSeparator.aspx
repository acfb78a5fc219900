<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.TableSeparator" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Table separator</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Table separator</h1>
Horizontal separator color: <asp:DropDownList id="ddlHorizontalSeparatorColor" runat="server" AutoPostBack="True">
<asp:ListItem>Black</asp:ListItem>
<asp:ListItem>Red</asp:ListItem>
<asp:ListItem>Blue</asp:ListItem>
<asp:ListItem>Green</asp:ListItem>
<asp:ListItem>Silver</asp:ListItem>
</asp:DropDownList><br>
Horizontal separator height: <asp:DropDownList id="ddlHorizontalSeparatorHeight" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Horizontal separator spacing: <asp:DropDownList id="ddlHorizontalSeparatorSpacing" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Vertical separator color: <asp:DropDownList id="ddlVerticalSeparatorColor" runat="server" AutoPostBack="True">
<asp:ListItem>Black</asp:ListItem>
<asp:ListItem>Red</asp:ListItem>
<asp:ListItem>Blue</asp:ListItem>
<asp:ListItem>Green</asp:ListItem>
<asp:ListItem>Silver</asp:ListItem>
</asp:DropDownList><br>
Vertical separator width: <asp:DropDownList id="ddlVerticalSeparatorWidth" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Vertical separator spacing: <asp:DropDownList id="ddlVerticalSeparatorSpacing" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Spacing color: <asp:DropDownList id="ddlSeparatorSpacingColor" runat="server" AutoPostBack="True">
<asp:ListItem>White</asp:ListItem>
<asp:ListItem>Silver</asp:ListItem>
<asp:ListItem>Yellow</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" RowCount="2" ColumnCount="2" TableBorder="1" HorizontalSeparatorColor="Black" HorizontalSeparatorHeight="2" HorizontalSeparatorSpacing="2" VerticalSeparatorColor="Black" VerticalSeparatorWidth="2" VerticalSeparatorSpacing="2" SeparatorSpacingColor="White" />
</form>
</body>
</html>
