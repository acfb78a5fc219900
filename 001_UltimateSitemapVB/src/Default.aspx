<%@ Page Language="C#" AutoEventWireup="false" Inherits="UltimateSitemapVB.DisplayTable" %>
<%@ Register TagPrefix="kw" Namespace="Karamasoft.WebControls" Assembly="WebControls" %>
<html>
<head><title>Table layout</title><link rel="stylesheet" href="styles.css"></head>
<body>
<form runat="server">
<h1>Table layout</h1>
Table format: <asp:DropDownList id="ddlTableFormat" runat="server" AutoPostBack="True">
<asp:ListItem>FixedRows_FixedColumns</asp:ListItem>
<asp:ListItem>FixedRows_VariableColumns</asp:ListItem>
<asp:ListItem>FixedColumns_VariableRows</asp:ListItem>
</asp:DropDownList><br>
Fill type: <asp:DropDownList id="ddlTableFillType" runat="server" AutoPostBack="True">
<asp:ListItem>AutoFill</asp:ListItem>
<asp:ListItem>ManualFill</asp:ListItem>
</asp:DropDownList><br>
Auto fill type: <asp:DropDownList id="ddlTableAutoFillType" runat="server" AutoPostBack="True">
<asp:ListItem>RowWise</asp:ListItem>
<asp:ListItem>ColumnWise</asp:ListItem>
</asp:DropDownList><br>
Row count: <asp:DropDownList id="ddlRowCount" runat="server" AutoPostBack="True">
<asp:ListItem>1</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>3</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Columns per row: <asp:DropDownList id="ddlColumnsPerRow" runat="server" AutoPostBack="True" Enabled="False">
<asp:ListItem>1,3</asp:ListItem>
<asp:ListItem Selected="True">2,2</asp:ListItem>
<asp:ListItem>3,1</asp:ListItem>
</asp:DropDownList><br>
Column count: <asp:DropDownList id="ddlColumnCount" runat="server" AutoPostBack="True">
<asp:ListItem>1</asp:ListItem>
<asp:ListItem Selected="True">2</asp:ListItem>
<asp:ListItem>3</asp:ListItem>
<asp:ListItem>4</asp:ListItem>
</asp:DropDownList><br>
Rows per column: <asp:DropDownList id="ddlRowsPerColumn" runat="server" AutoPostBack="True" Enabled="False">
<asp:ListItem>1,3</asp:ListItem>
<asp:ListItem Selected="True">2,2</asp:ListItem>
<asp:ListItem>3,1</asp:ListItem>
</asp:DropDownList><br>
<kw:UltimateSitemap id="us" runat="server" XmlFile="sitemap.xml" TableFormat="FixedRows_FixedColumns" TableFillType="AutoFill" TableAutoFillType="RowWise" RowCount="2" ColumnCount="2" ColumnsPerRow="2,2" RowsPerColumn="2,2" TableBorder="1" />
</form>
</body>
</html>
