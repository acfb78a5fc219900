<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Apple" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Apple sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Apple sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="apple" RowCount="1" ColumnCount="4" TableCellCssClass="cellgrey" ParentNodeCssClass="parentblue" ChildNodeCssClass="childblue" LeafNodeCssClass="leafblue" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set1/" TreeFolderDisplay="ShowFolderAndLeaf" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" />
</form>
</body>
</html>
