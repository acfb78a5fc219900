<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Google" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Google sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Google sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="google" RowCount="1" ColumnCount="4" TableCellHorizontalAlign="Center" TableCellCssClass="cellwhite" ParentNodeCssClass="parentgreen" ChildNodeCssClass="childgreen" LeafNodeCssClass="leafgreen" TreeFolderDisplay="ShowLeafOnly" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" />
</form>
</body>
</html>
