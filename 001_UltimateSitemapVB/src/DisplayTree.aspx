<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.DisplayTree" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Tree display</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Tree display</h1>
Tree disabled: <asp:DropDownList id="ddlTreeDisabled" runat="server" AutoPostBack="True">
<asp:ListItem>False</asp:ListItem>
<asp:ListItem>True</asp:ListItem>
</asp:DropDownList><br>
Expand all: <asp:DropDownList id="ddlTreeExpandAll" runat="server" AutoPostBack="True">
<asp:ListItem>True</asp:ListItem>
<asp:ListItem>False</asp:ListItem>
</asp:DropDownList><br>
Junction display: <asp:DropDownList id="ddlTreeJunctionDisplay" runat="server" AutoPostBack="True">
<asp:ListItem>ShowNoImages</asp:ListItem>
<asp:ListItem>ShowPlusMinusOnly</asp:ListItem>
<asp:ListItem Selected="True">ShowPlusMinusWithLines</asp:ListItem>
</asp:DropDownList><br>
Junction image path: <asp:DropDownList id="ddlTreeJunctionImagePath" runat="server" AutoPostBack="True">
<asp:ListItem>images/set1/</asp:ListItem>
<asp:ListItem>images/set2/</asp:ListItem>
</asp:DropDownList><br>
Folder display: <asp:DropDownList id="ddlTreeFolderDisplay" runat="server" AutoPostBack="True">
<asp:ListItem>ShowNoImages</asp:ListItem>
<asp:ListItem>ShowFolderOnly</asp:ListItem>
<asp:ListItem>ShowLeafOnly</asp:ListItem>
<asp:ListItem Selected="True">ShowFolderAndLeaf</asp:ListItem>
</asp:DropDownList><br>
Folder closed image: <asp:DropDownList id="ddlTreeFolderClosedImage" runat="server" AutoPostBack="True">
<asp:ListItem>images/set1/folderclosed.gif</asp:ListItem>
<asp:ListItem>images/set2/folderclosed.gif</asp:ListItem>
</asp:DropDownList><br>
Folder open image: <asp:DropDownList id="ddlTreeFolderOpenImage" runat="server" AutoPostBack="True">
<asp:ListItem>images/set1/folderopen.gif</asp:ListItem>
<asp:ListItem>images/set2/folderopen.gif</asp:ListItem>
</asp:DropDownList><br>
Leaf image: <asp:DropDownList id="ddlTreeFolderLeafImage" runat="server" AutoPostBack="True">
<asp:ListItem>images/set1/leaf.gif</asp:ListItem>
<asp:ListItem>images/set2/leaf.gif</asp:ListItem>
</asp:DropDownList><br>
Image class: <asp:DropDownList id="ddlTreeImageCssClass" runat="server" AutoPostBack="True">
<asp:ListItem>treeimage</asp:ListItem>
<asp:ListItem>treeimageframe</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" TreeDisabled="False" TreeExpandAll="True" TreeJunctionDisplay="ShowPlusMinusWithLines" TreeJunctionImagePath="images/set1/" TreeFolderDisplay="ShowFolderAndLeaf" TreeFolderClosedImage="images/set1/folderclosed.gif" TreeFolderOpenImage="images/set1/folderopen.gif" TreeFolderLeafImage="images/set1/leaf.gif" TreeImageCssClass="treeimage" />
</form>
</body>
</html>
