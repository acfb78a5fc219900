<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.SitemapSelection" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sitemap selection</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sitemap selection</h1>
Starting node ID: <asp:DropDownList id="ddlStartingNodeID" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>layout</asp:ListItem>
<asp:ListItem>tree</asp:ListItem>
<asp:ListItem>selection</asp:ListItem>
<asp:ListItem>path</asp:ListItem>
<asp:ListItem>companies</asp:ListItem>
</asp:DropDownList><br>
Starting node Url: <asp:DropDownList id="ddlStartingNodeUrl" runat="server" AutoPostBack="True">
<asp:ListItem></asp:ListItem>
<asp:ListItem>Default.aspx</asp:ListItem>
<asp:ListItem>DisplayTree.aspx</asp:ListItem>
<asp:ListItem>SitemapSelection.aspx</asp:ListItem>
<asp:ListItem>PathDisplay.aspx?node=sitemap</asp:ListItem>
</asp:DropDownList><br>
Starting depth: <asp:DropDownList id="ddlStartingDepth" runat="server" AutoPostBack="True">
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem>2</asp:ListItem>
</asp:DropDownList><br>
Child levels displayed: <asp:DropDownList id="ddlChildLevelsDisplayed" runat="server" AutoPostBack="True">
<asp:ListItem>-1</asp:ListItem>
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem>2</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" StartingDepth="0" ChildLevelsDisplayed="-1" />
</form>
</body>
</html>
