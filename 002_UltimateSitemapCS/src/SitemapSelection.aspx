<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapCS.SitemapSelection" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sitemap selection</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sitemap selection</h1>
<p>Starting depth
<asp:DropDownList id="ddlStartingDepth" runat="server" AutoPostBack="True">
  <asp:ListItem>0</asp:ListItem>
  <asp:ListItem>1</asp:ListItem>
  <asp:ListItem>2</asp:ListItem>
</asp:DropDownList></p>
<p>Starting node ID
<asp:DropDownList id="ddlStartingNodeID" runat="server" AutoPostBack="True">
  <asp:ListItem></asp:ListItem>
  <asp:ListItem>table</asp:ListItem>
  <asp:ListItem>tree</asp:ListItem>
  <asp:ListItem>style</asp:ListItem>
  <asp:ListItem>selection</asp:ListItem>
  <asp:ListItem>start</asp:ListItem>
</asp:DropDownList></p>
<p>Starting node Url
<asp:DropDownList id="ddlStartingNodeUrl" runat="server" AutoPostBack="True">
  <asp:ListItem></asp:ListItem>
  <asp:ListItem>DisplayTable.aspx</asp:ListItem>
  <asp:ListItem>DisplayTree.aspx</asp:ListItem>
  <asp:ListItem>SitemapStyle.aspx</asp:ListItem>
  <asp:ListItem>SitemapSelection.aspx</asp:ListItem>
  <asp:ListItem>SitemapSelection.aspx?part=start</asp:ListItem>
</asp:DropDownList></p>
<p>Child levels displayed
<asp:DropDownList id="ddlChildLevelsDisplayed" runat="server" AutoPostBack="True">
  <asp:ListItem>-1</asp:ListItem>
  <asp:ListItem>0</asp:ListItem>
  <asp:ListItem>1</asp:ListItem>
  <asp:ListItem>2</asp:ListItem>
</asp:DropDownList></p>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" StartingDepth="0" ChildLevelsDisplayed="-1" />
</form>
</body>
</html>
