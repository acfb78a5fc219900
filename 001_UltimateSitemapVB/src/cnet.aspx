<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.CNET" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>CNET sitemap</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>CNET sitemap</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="companies.xml" StartingNodeID="cnet" TableFormat="FixedRows_VariableColumns" TableFillType="ManualFill" RowCount="2" ColumnsPerRow="1,3" TableBorder="1" TableCellCssClass="cellwhite" ParentNodeCssClass="parentred" ChildNodeCssClass="childred" LeafNodeCssClass="leafred" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set2/" />
</form>
</body>
</html>
