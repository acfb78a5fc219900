<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Microsoft" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Microsoft sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Microsoft sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="microsoft" RowCount="2" ColumnCount="3" TableBorder="1" TableCellPadding="4" TableCellCssClass="cellwhite" ParentNodeCssClass="parentblue" ChildNodeCssClass="childgreen" LeafNodeCssClass="leafred" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set2/" TreeFolderDisplay="ShowFolderAndLeaf" TreeFolderClosedImage="images/set2/folderclosed.gif" TreeFolderOpenImage="images/set2/folderopen.gif" TreeFolderLeafImage="images/set2/leaf.gif" />
</form>
</body>
</html>
