<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapCS.SitemapStyle" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sitemap style</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sitemap style</h1>
<p>Parent node class
<asp:DropDownList id="ddlParentNodeCssClass" runat="server" AutoPostBack="True">
  <asp:ListItem>parent</asp:ListItem>
  <asp:ListItem>parentblue</asp:ListItem>
  <asp:ListItem>parentred</asp:ListItem>
</asp:DropDownList></p>
<p>Child node class
<asp:DropDownList id="ddlChildNodeCssClass" runat="server" AutoPostBack="True">
  <asp:ListItem>child</asp:ListItem>
  <asp:ListItem>childblue</asp:ListItem>
  <asp:ListItem>childred</asp:ListItem>
</asp:DropDownList></p>
<p>Leaf node class
<asp:DropDownList id="ddlLeafNodeCssClass" runat="server" AutoPostBack="True">
  <asp:ListItem>leaf</asp:ListItem>
  <asp:ListItem>leafblue</asp:ListItem>
  <asp:ListItem>leafred</asp:ListItem>
</asp:DropDownList></p>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" ParentNodeCssClass="parent" ChildNodeCssClass="child" LeafNodeCssClass="leaf" />
</form>
</body>
</html>
