<%@ Application Language="C#" Inherits="UltimateSitemapVB.Global" %>
