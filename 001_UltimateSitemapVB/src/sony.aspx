<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Sony" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sony sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sony sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="sony" TableFormat="FixedColumns_VariableRows" TableFillType="ManualFill" ColumnCount="2" RowsPerColumn="1,3" TableBorder="1" TableCellCssClass="cellyellow" ParentNodeCssClass="parentblue" ChildNodeCssClass="childred" LeafNodeCssClass="leafred" TreeJunctionDisplay="ShowPlusMinusOnly" TreeJunctionImagePath="images/set2/" />
</form>
</body>
</html>
