<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapCS.DataBinding" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Data binding</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Data binding</h1>
<kw:UltimateSitemap id="us" runat="server" />
</form>
</body>
</html>
