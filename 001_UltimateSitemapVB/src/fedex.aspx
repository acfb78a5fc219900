<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.FedEx" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>FedEx sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>FedEx sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="fedex" TableFormat="FixedColumns_VariableRows" ColumnCount="2" TableBorder="2" TableBorderColor="Purple" TableCellCssClass="cellframe" ParentNodeCssClass="parentred" ChildNodeCssClass="childblue" LeafNodeCssClass="leafred" TreeJunctionDisplay="ShowPlusMinusOnly" TreeJunctionImagePath="images/set1/" TreeFolderDisplay="ShowFolderAndLeaf" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" TreeImageCssClass="treeimage" />
</form>
</body>
</html>
