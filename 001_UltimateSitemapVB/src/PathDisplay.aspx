<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.PathDisplay" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Path display</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Path display</h1>
Path direction: <asp:DropDownList id="ddlPathDirection" runat="server" AutoPostBack="True">
<asp:ListItem>RootToCurrent</asp:ListItem>
<asp:ListItem>CurrentToRoot</asp:ListItem>
</asp:DropDownList><br>
Path separator: <asp:DropDownList id="ddlPathSeparator" runat="server" AutoPostBack="True">
<asp:ListItem Text=" > " />
<asp:ListItem Text=" / " />
<asp:ListItem Text=" | " />
</asp:DropDownList><br>
Render nodes as links: <asp:DropDownList id="ddlRenderNodesAsLinks" runat="server" AutoPostBack="True">
<asp:ListItem>True</asp:ListItem>
<asp:ListItem>False</asp:ListItem>
</asp:DropDownList><br>
Render current node as link: <asp:DropDownList id="ddlRenderCurrentNodeAsLink" runat="server" AutoPostBack="True">
<asp:ListItem>False</asp:ListItem>
<asp:ListItem>True</asp:ListItem>
</asp:DropDownList><br>
Root node class: <asp:DropDownList id="ddlRootNodeCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>p1root</asp:ListItem>
<asp:ListItem>p2root</asp:ListItem>
<asp:ListItem>p3root</asp:ListItem>
</asp:DropDownList><br>
Node class: <asp:DropDownList id="ddlNodeCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>p1node</asp:ListItem>
<asp:ListItem>p2node</asp:ListItem>
<asp:ListItem>p3node</asp:ListItem>
</asp:DropDownList><br>
Current node class: <asp:DropDownList id="ddlCurrentNodeCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>p1current</asp:ListItem>
<asp:ListItem>p2current</asp:ListItem>
<asp:ListItem>p3current</asp:ListItem>
</asp:DropDownList><br>
Separator class: <asp:DropDownList id="ddlPathSeparatorCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>p1sep</asp:ListItem>
<asp:ListItem>p2sep</asp:ListItem>
<asp:ListItem>p3sep</asp:ListItem>
</asp:DropDownList><br>
<p><kw:UltimateSitemapPath id="usp" runat="server" XmlFile="path.xml" PathDirection="RootToCurrent" PathSeparator=" > " RenderNodesAsLinks="True" RenderCurrentNodeAsLink="False" RootNodeCssClass="p1root" NodeCssClass="p1node" CurrentNodeCssClass="p1current" PathSeparatorCssClass="p1sep" /></p>
<kw:UltimateSitemap id="us" runat="server" XmlFile="path.xml" />
</form>
</body>
</html>
