<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.SitemapStyle" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sitemap style</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sitemap style</h1>
Parent node class: <asp:DropDownList id="ddlParentNodeCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>parentblue</asp:ListItem>
<asp:ListItem>parentgreen</asp:ListItem>
<asp:ListItem>parentred</asp:ListItem>
</asp:DropDownList><br>
Child node class: <asp:DropDownList id="ddlChildNodeCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>childblue</asp:ListItem>
<asp:ListItem>childgreen</asp:ListItem>
<asp:ListItem>childred</asp:ListItem>
</asp:DropDownList><br>
Leaf node class: <asp:DropDownList id="ddlLeafNodeCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>leafblue</asp:ListItem>
<asp:ListItem>leafgreen</asp:ListItem>
<asp:ListItem>leafred</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" ParentNodeCssClass="parentblue" ChildNodeCssClass="childblue" LeafNodeCssClass="leafblue" />
</form>
</body>
</html>
