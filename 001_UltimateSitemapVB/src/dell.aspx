<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Dell" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Dell sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Dell sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="dell" RowCount="2" ColumnCount="2" TableAutoFillType="ColumnWise" TableCellPadding="6" TableCellCssClass="cellgrey" ParentNodeCssClass="parentblue" ChildNodeCssClass="childblue" LeafNodeCssClass="leafgreen" TreeFolderDisplay="ShowFolderOnly" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" />
</form>
</body>
</html>
