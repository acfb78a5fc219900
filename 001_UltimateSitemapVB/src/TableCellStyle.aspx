<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.TableCellStyle" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Table cell style</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Table cell style</h1>
Cell class: <asp:DropDownList id="ddlTableCellCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>cellwhite</asp:ListItem>
<asp:ListItem>cellgrey</asp:ListItem>
<asp:ListItem>cellblue</asp:ListItem>
</asp:DropDownList><br>
Cell class override: <asp:DropDownList id="ddlTableCellCssClassOverride" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>cellyellow</asp:ListItem>
<asp:ListItem>cellframe</asp:ListItem>
</asp:DropDownList><br>
Cell height: <asp:DropDownList id="ddlTableCellHeight" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>50px</asp:ListItem>
<asp:ListItem>100px</asp:ListItem>
<asp:ListItem>150px</asp:ListItem>
</asp:DropDownList><br>
Cell width: <asp:DropDownList id="ddlTableCellWidth" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>100px</asp:ListItem>
<asp:ListItem>200px</asp:ListItem>
<asp:ListItem>50%</asp:ListItem>
</asp:DropDownList><br>
Horizontal align: <asp:DropDownList id="ddlTableCellHorizontalAlign" runat="server" AutoPostBack="True">
<asp:ListItem>Left</asp:ListItem>
<asp:ListItem>Center</asp:ListItem>
<asp:ListItem>Right</asp:ListItem>
</asp:DropDownList><br>
Vertical align: <asp:DropDownList id="ddlTableCellVerticalAlign" runat="server" AutoPostBack="True">
<asp:ListItem>Top</asp:ListItem>
<asp:ListItem>Middle</asp:ListItem>
<asp:ListItem>Bottom</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" RowCount="2" ColumnCount="2" TableBorder="1" TableCellCssClass="cellwhite" TableCellHorizontalAlign="Left" TableCellVerticalAlign="Top" />
</form>
</body>
</html>
