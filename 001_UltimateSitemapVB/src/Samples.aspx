<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.Samples" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Sitemap samples</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Sitemap samples</h1>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set1/" />
</form>
</body>
</html>
