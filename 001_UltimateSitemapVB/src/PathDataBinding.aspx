<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.PathDataBinding" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Path data binding</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Path data binding</h1>
<kw:UltimateSitemapPath id="usp" runat="server" />
<kw:UltimateSitemap id="us" runat="server" XmlFile="databinding.xml" />
</form>
</body>
</html>
