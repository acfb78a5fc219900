<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Nestle" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Nestle sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Nestle sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="nestle" TableFormat="FixedRows_VariableColumns" TableFillType="ManualFill" RowCount="2" ColumnsPerRow="2,3" TableCellCssClass="cellgrey" ParentNodeCssClass="parentred" ChildNodeCssClass="childred" LeafNodeCssClass="leafblue" TreeFolderDisplay="ShowFolderOnly" TreeFolderClosedImage="images/set2/folderclosed.gif" TreeFolderOpenImage="images/set2/folderopen.gif" TreeFolderLeafImage="images/set2/leaf.gif" />
</form>
</body>
</html>
