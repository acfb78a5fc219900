<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Expedia" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Expedia sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Expedia sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="expedia" RowCount="1" ColumnCount="3" TableWidth="100%" TableCellVerticalAlign="Top" TableCellCssClass="cellyellow" ParentNodeCssClass="parentgreen" ChildNodeCssClass="childblue" LeafNodeCssClass="leafblue" TreeFolderDisplay="ShowLeafOnly" TreeFolderClosedImage="images/set2/folderclosed.gif" TreeFolderOpenImage="images/set2/folderopen.gif" TreeFolderLeafImage="images/set2/leaf.gif" />
</form>
</body>
</html>
