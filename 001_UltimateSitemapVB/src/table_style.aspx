<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.TableStyle" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Table style</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Table style</h1>
Border: <asp:DropDownList id="ddlTableBorder" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem Selected="True">1</asp:ListItem>
<asp:ListItem>2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Border color: <asp:DropDownList id="ddlTableBorderColor" runat="server" AutoPostBack="True">
<asp:ListItem>Black</asp:ListItem>
<asp:ListItem>Red</asp:ListItem>
<asp:ListItem>Blue</asp:ListItem>
<asp:ListItem>Green</asp:ListItem>
<asp:ListItem>Silver</asp:ListItem>
</asp:DropDownList><br>
Border color dark: <asp:DropDownList id="ddlTableBorderColorDark" runat="server" AutoPostBack="True">
<asp:ListItem>Gray</asp:ListItem>
<asp:ListItem>Black</asp:ListItem>
<asp:ListItem>Navy</asp:ListItem>
<asp:ListItem>Maroon</asp:ListItem>
</asp:DropDownList><br>
Border color light: <asp:DropDownList id="ddlTableBorderColorLight" runat="server" AutoPostBack="True">
<asp:ListItem>Silver</asp:ListItem>
<asp:ListItem>White</asp:ListItem>
<asp:ListItem>LightBlue</asp:ListItem>
<asp:ListItem>Yellow</asp:ListItem>
</asp:DropDownList><br>
Cell padding: <asp:DropDownList id="ddlTableCellPadding" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
<asp:ListItem>8</asp:ListItem>
</asp:DropDownList><br>
Cell spacing: <asp:DropDownList id="ddlTableCellSpacing" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
<asp:ListItem>8</asp:ListItem>
</asp:DropDownList><br>
Height: <asp:DropDownList id="ddlTableHeight" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>100px</asp:ListItem>
<asp:ListItem>200px</asp:ListItem>
<asp:ListItem>300px</asp:ListItem>
<asp:ListItem>100%</asp:ListItem>
</asp:DropDownList><br>
Width: <asp:DropDownList id="ddlTableWidth" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>300px</asp:ListItem>
<asp:ListItem>500px</asp:ListItem>
<asp:ListItem>50%</asp:ListItem>
<asp:ListItem>100%</asp:ListItem>
</asp:DropDownList><br>
Horizontal align: <asp:DropDownList id="ddlTableHorizontalAlign" runat="server" AutoPostBack="True">
<asp:ListItem>Left</asp:ListItem>
<asp:ListItem>Center</asp:ListItem>
<asp:ListItem>Right</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" RowCount="2" ColumnCount="2" TableBorder="1" TableBorderColor="Black" TableBorderColorDark="Gray" TableBorderColorLight="Silver" TableCellPadding="2" TableCellSpacing="2" TableHorizontalAlign="Left" />
</form>
</body>
</html>
