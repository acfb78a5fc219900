<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.UserRights" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>User rights</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>User rights</h1>
Current user: <asp:DropDownList id="ddlCurrentUser" runat="server" AutoPostBack="True">
<asp:ListItem>Guest</asp:ListItem>
<asp:ListItem>Alice</asp:ListItem>
<asp:ListItem>Bob</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="user_rights.xml" CurrentUser="Guest" />
</form>
</body>
</html>
