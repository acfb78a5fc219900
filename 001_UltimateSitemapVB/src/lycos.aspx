<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Lycos" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Lycos sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Lycos sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="lycos" RowCount="4" ColumnCount="1" TreeDisabled="True" TableCellCssClass="cellblue" ParentNodeCssClass="parentred" ChildNodeCssClass="childgreen" LeafNodeCssClass="leafgreen" />
</form>
</body>
</html>
