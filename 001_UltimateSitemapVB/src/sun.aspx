<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Sun" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sun sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sun sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="sun" RowCount="1" ColumnCount="3" TableBorder="1" TableBorderColorDark="Navy" TableBorderColorLight="LightBlue" TableCellCssClass="cellblue" ParentNodeCssClass="parentred" ChildNodeCssClass="childblue" LeafNodeCssClass="leafgreen" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set2/" TreeFolderDisplay="ShowFolderAndLeaf" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" />
</form>
</body>
</html>
