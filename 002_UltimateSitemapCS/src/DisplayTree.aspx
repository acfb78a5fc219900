<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapCS.DisplayTree" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Tree display</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Tree display</h1>
<p>Junction display
<asp:DropDownList id="ddlTreeJunctionDisplay" runat="server" AutoPostBack="True">
  <asp:ListItem>ShowNoImages</asp:ListItem>
  <asp:ListItem>ShowPlusMinusOnly</asp:ListItem>
  <asp:ListItem>ShowPlusMinusWithLines</asp:ListItem>
</asp:DropDownList></p>
<p>Folder display
<asp:DropDownList id="ddlTreeFolderDisplay" runat="server" AutoPostBack="True">
  <asp:ListItem>ShowNoImages</asp:ListItem>
  <asp:ListItem>ShowFolderOnly</asp:ListItem>
  <asp:ListItem>ShowLeafOnly</asp:ListItem>
  <asp:ListItem>ShowFolderAndLeaf</asp:ListItem>
</asp:DropDownList></p>
<p>Junction image path
<asp:DropDownList id="ddlTreeJunctionImagePath" runat="server" AutoPostBack="True">
  <asp:ListItem>images/set1/</asp:ListItem>
  <asp:ListItem>images/set2/</asp:ListItem>
</asp:DropDownList></p>
<p>Folder closed image
<asp:DropDownList id="ddlTreeFolderClosedImage" runat="server" AutoPostBack="True">
  <asp:ListItem>images/set1/folderclosed.gif</asp:ListItem>
  <asp:ListItem>images/set2/folderclosed.gif</asp:ListItem>
</asp:DropDownList></p>
<p>Folder open image
<asp:DropDownList id="ddlTreeFolderOpenImage" runat="server" AutoPostBack="True">
  <asp:ListItem>images/set1/folderopen.gif</asp:ListItem>
  <asp:ListItem>images/set2/folderopen.gif</asp:ListItem>
</asp:DropDownList></p>
<p>Leaf image
<asp:DropDownList id="ddlTreeFolderLeafImage" runat="server" AutoPostBack="True">
  <asp:ListItem>images/set1/leaf.gif</asp:ListItem>
  <asp:ListItem>images/set2/leaf.gif</asp:ListItem>
</asp:DropDownList></p>
<p>Image class
<asp:DropDownList id="ddlTreeImageCssClass" runat="server" AutoPostBack="True">
  <asp:ListItem>treeimage</asp:ListItem>
  <asp:ListItem>treeimageboxed</asp:ListItem>
</asp:DropDownList></p>
<p>Disabled
<asp:DropDownList id="ddlTreeDisabled" runat="server" AutoPostBack="True">
  <asp:ListItem>False</asp:ListItem>
  <asp:ListItem>True</asp:ListItem>
</asp:DropDownList></p>
<p>Expand all
<asp:DropDownList id="ddlTreeExpandAll" runat="server" AutoPostBack="True">
  <asp:ListItem>True</asp:ListItem>
  <asp:ListItem>False</asp:ListItem>
</asp:DropDownList></p>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" TreeJunctionDisplay="ShowNoImages" TreeFolderDisplay="ShowNoImages" TreeJunctionImagePath="images/set1/" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" TreeImageCssClass="treeimage" TreeDisabled="False" TreeExpandAll="True" />
</form>
</body>
</html>
