<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.PathSelection" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Path selection</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Path selection</h1>
Node match: <asp:DropDownList id="ddlNodeMatch" runat="server" AutoPostBack="True">
<asp:ListItem>PathAndQuery</asp:ListItem>
<asp:ListItem>AbsolutePath</asp:ListItem>
<asp:ListItem>ID</asp:ListItem>
</asp:DropDownList><br>
Current node ID: <asp:DropDownList id="ddlCurrentNodeID" runat="server" AutoPostBack="True">
<asp:ListItem>home</asp:ListItem>
<asp:ListItem>products</asp:ListItem>
<asp:ListItem>software</asp:ListItem>
<asp:ListItem Selected="True">sitemap</asp:ListItem>
<asp:ListItem>path</asp:ListItem>
<asp:ListItem>hardware</asp:ListItem>
<asp:ListItem>support</asp:ListItem>
<asp:ListItem>faq</asp:ListItem>
</asp:DropDownList><br>
Parent levels displayed: <asp:DropDownList id="ddlParentLevelsDisplayed" runat="server" AutoPostBack="True">
<asp:ListItem>-1</asp:ListItem>
<asp:ListItem>0</asp:ListItem>
<asp:ListItem>1</asp:ListItem>
<asp:ListItem>2</asp:ListItem>
</asp:DropDownList><br>
Path elements: <asp:DropDownList id="ddlPathElements" runat="server" AutoPostBack="True">
<asp:ListItem>CurrentNodeAndParents</asp:ListItem>
<asp:ListItem>Parents</asp:ListItem>
</asp:DropDownList><br>
<p><kw:UltimateSitemapPath id="usp" runat="server" XmlFile="path.xml" NodeMatch="PathAndQuery" CurrentNodeID="sitemap" ParentLevelsDisplayed="-1" PathElements="CurrentNodeAndParents" /></p>
<kw:UltimateSitemap id="us" runat="server" XmlFile="path.xml" />
</form>
</body>
</html>
