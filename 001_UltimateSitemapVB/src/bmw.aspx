<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.BMW" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>BMW sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>BMW sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="bmw" RowCount="2" ColumnCount="2" TableBorder="1" TableBorderColor="Blue" TableCellCssClass="cellblue" ParentNodeCssClass="parentblue" ChildNodeCssClass="childgreen" LeafNodeCssClass="leafblue" TreeJunctionDisplay="ShowPlusMinusOnly" TreeJunctionImagePath="images/set2/" />
</form>
</body>
</html>
