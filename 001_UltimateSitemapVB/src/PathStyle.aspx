<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.PathStyle" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Path style</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Path style</h1>
<p><kw:UltimateSitemapPath id="usp1" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="sitemap" PathSeparator=" > " RootNodeCssClass="p1root" NodeCssClass="p1node" CurrentNodeCssClass="p1current" PathSeparatorCssClass="p1sep" /></p>
<p><kw:UltimateSitemapPath id="usp2" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="path" PathSeparator=" / " PathDirection="CurrentToRoot" RootNodeCssClass="p2root" NodeCssClass="p2node" CurrentNodeCssClass="p2current" PathSeparatorCssClass="p2sep" /></p>
<p><kw:UltimateSitemapPath id="usp3" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="software" PathSeparator=" | " ParentLevelsDisplayed="1" RootNodeCssClass="p3root" NodeCssClass="p3node" CurrentNodeCssClass="p3current" PathSeparatorCssClass="p3sep" /></p>
<p><kw:UltimateSitemapPath id="usp4" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="faq" PathSeparator=" :: " RenderCurrentNodeAsLink="True" RootNodeCssClass="p4root" NodeCssClass="p4node" CurrentNodeCssClass="p4current" PathSeparatorCssClass="p4sep" /></p>
<p><kw:UltimateSitemapPath id="usp5" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="hardware" PathSeparator=" - " PathDirection="CurrentToRoot" RenderNodesAsLinks="False" RootNodeCssClass="p5root" NodeCssClass="p5node" CurrentNodeCssClass="p5current" PathSeparatorCssClass="p5sep" /></p>
<p><kw:UltimateSitemapPath id="usp6" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="sitemap" PathSeparator=" >> " ParentLevelsDisplayed="2" RootNodeCssClass="p6root" NodeCssClass="p6node" CurrentNodeCssClass="p6current" PathSeparatorCssClass="p6sep" /></p>
<p><kw:UltimateSitemapPath id="usp7" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="path" PathSeparator=" . " PathElements="Parents" RootNodeCssClass="p7root" NodeCssClass="p7node" CurrentNodeCssClass="p7current" PathSeparatorCssClass="p7sep" /></p>
<p><kw:UltimateSitemapPath id="usp8" runat="server" XmlFile="path.xml" NodeMatch="ID" CurrentNodeID="faq" PathSeparator=" ~ " PathDirection="CurrentToRoot" ParentLevelsDisplayed="1" RootNodeCssClass="p8root" NodeCssClass="p8node" CurrentNodeCssClass="p8current" PathSeparatorCssClass="p8sep" /></p>
</form>
</body>
</html>
