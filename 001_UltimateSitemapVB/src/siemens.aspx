<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Siemens" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Siemens sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Siemens sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="siemens" TreeExpandAll="False" RowCount="1" ColumnCount="2" TableBorder="1" TableCellWidth="200px" TableCellCssClass="cellwhite" ParentNodeCssClass="parentgreen" ChildNodeCssClass="childgreen" LeafNodeCssClass="leafblue" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set1/" TreeFolderDisplay="ShowFolderAndLeaf" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" />
</form>
</body>
</html>
