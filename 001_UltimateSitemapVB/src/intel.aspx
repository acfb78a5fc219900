<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Intel" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Intel sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Intel sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="intel" RowCount="2" ColumnCount="2" TableBorder="1" TableBorderColor="Navy" TableCellSpacing="4" TableCellCssClass="cellblue" ParentNodeCssClass="parentblue" ChildNodeCssClass="childred" LeafNodeCssClass="leafblue" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set1/" TreeImageCssClass="treeimageframe" />
</form>
</body>
</html>
