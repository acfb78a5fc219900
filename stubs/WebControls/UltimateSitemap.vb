' Replaces the missing web-control library: the sitemap control, which picks nodes of a sitemap
' and lays them out in a table, each drawn as a tree of its shown descendants.

''' <summary>
''' Draws the items that StartingNodeID, StartingNodeUrl or StartingDepth choose, as trees spread
''' over the cells of an HTML table.
''' </summary>
Public Class UltimateSitemap
    Inherits SitemapControl

    Public Enum TableFormatEnum
        FixedRows_FixedColumns
        FixedRows_VariableColumns
        FixedColumns_VariableRows
    End Enum

    Public Enum TableFillTypeEnum
        AutoFill
        ManualFill
    End Enum

    Public Enum TableAutoFillTypeEnum
        RowWise
        ColumnWise
    End Enum

    Public Enum TableCellHorizontalAlignEnum
        Left
        Center
        Right
    End Enum

    Public Enum TableCellVerticalAlignEnum
        Top
        Middle
        Bottom
    End Enum

    Public Enum TreeJunctionDisplayEnum
        ShowNoImages
        ShowPlusMinusOnly
        ShowPlusMinusWithLines
    End Enum

    Public Enum TreeFolderDisplayEnum
        ShowNoImages
        ShowFolderOnly
        ShowLeafOnly
        ShowFolderAndLeaf
    End Enum

    Private Const ToggleScript As String = "function usToggle(id){var c=document.getElementById(id),o=c.style.display=='none';" & _
        "c.style.display=o?'':'none';var a=document.querySelectorAll('img[data-toggle=""'+id+'""]');" & _
        "for(var i=0;i<a.length;i++)a[i].src=a[i].getAttribute(o?'data-open':'data-closed');}"

    ' Numbers the children blocks of one drawing, so each has its own id.
    Private _blocks As Integer

    Public Property StartingNodeID() As String
        Get
            Return GetValue("StartingNodeID", "")
        End Get
        Set(ByVal value As String)
            ViewState("StartingNodeID") = value
        End Set
    End Property

    Public Property StartingNodeUrl() As String
        Get
            Return GetValue("StartingNodeUrl", "")
        End Get
        Set(ByVal value As String)
            ViewState("StartingNodeUrl") = value
        End Set
    End Property

    Public Property StartingDepth() As Integer
        Get
            Return GetValue("StartingDepth", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("StartingDepth") = value
        End Set
    End Property

    Public Property ChildLevelsDisplayed() As Integer
        Get
            Return GetValue("ChildLevelsDisplayed", -1)
        End Get
        Set(ByVal value As Integer)
            ViewState("ChildLevelsDisplayed") = value
        End Set
    End Property

    Public Property CurrentUser() As String
        Get
            Return GetValue("CurrentUser", "")
        End Get
        Set(ByVal value As String)
            ViewState("CurrentUser") = value
        End Set
    End Property

    Public Property ParentNodeCssClass() As String
        Get
            Return GetValue("ParentNodeCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("ParentNodeCssClass") = value
        End Set
    End Property

    Public Property ChildNodeCssClass() As String
        Get
            Return GetValue("ChildNodeCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("ChildNodeCssClass") = value
        End Set
    End Property

    Public Property LeafNodeCssClass() As String
        Get
            Return GetValue("LeafNodeCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("LeafNodeCssClass") = value
        End Set
    End Property

    Public Property TreeDisabled() As Boolean
        Get
            Return GetValue("TreeDisabled", False)
        End Get
        Set(ByVal value As Boolean)
            ViewState("TreeDisabled") = value
        End Set
    End Property

    Public Property TreeExpandAll() As Boolean
        Get
            Return GetValue("TreeExpandAll", True)
        End Get
        Set(ByVal value As Boolean)
            ViewState("TreeExpandAll") = value
        End Set
    End Property

    Public Property TreeJunctionDisplay() As TreeJunctionDisplayEnum
        Get
            Return GetValue("TreeJunctionDisplay", TreeJunctionDisplayEnum.ShowNoImages)
        End Get
        Set(ByVal value As TreeJunctionDisplayEnum)
            ViewState("TreeJunctionDisplay") = value
        End Set
    End Property

    Public Property TreeJunctionImagePath() As String
        Get
            Return GetValue("TreeJunctionImagePath", "")
        End Get
        Set(ByVal value As String)
            ViewState("TreeJunctionImagePath") = value
        End Set
    End Property

    Public Property TreeFolderDisplay() As TreeFolderDisplayEnum
        Get
            Return GetValue("TreeFolderDisplay", TreeFolderDisplayEnum.ShowNoImages)
        End Get
        Set(ByVal value As TreeFolderDisplayEnum)
            ViewState("TreeFolderDisplay") = value
        End Set
    End Property

    Public Property TreeFolderClosedImage() As String
        Get
            Return GetValue("TreeFolderClosedImage", "")
        End Get
        Set(ByVal value As String)
            ViewState("TreeFolderClosedImage") = value
        End Set
    End Property

    Public Property TreeFolderOpenImage() As String
        Get
            Return GetValue("TreeFolderOpenImage", "")
        End Get
        Set(ByVal value As String)
            ViewState("TreeFolderOpenImage") = value
        End Set
    End Property

    Public Property TreeFolderLeafImage() As String
        Get
            Return GetValue("TreeFolderLeafImage", "")
        End Get
        Set(ByVal value As String)
            ViewState("TreeFolderLeafImage") = value
        End Set
    End Property

    Public Property TreeImageCssClass() As String
        Get
            Return GetValue("TreeImageCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("TreeImageCssClass") = value
        End Set
    End Property

    Public Property TableFormat() As TableFormatEnum
        Get
            Return GetValue("TableFormat", TableFormatEnum.FixedRows_FixedColumns)
        End Get
        Set(ByVal value As TableFormatEnum)
            ViewState("TableFormat") = value
        End Set
    End Property

    Public Property TableFillType() As TableFillTypeEnum
        Get
            Return GetValue("TableFillType", TableFillTypeEnum.AutoFill)
        End Get
        Set(ByVal value As TableFillTypeEnum)
            ViewState("TableFillType") = value
        End Set
    End Property

    Public Property TableAutoFillType() As TableAutoFillTypeEnum
        Get
            Return GetValue("TableAutoFillType", TableAutoFillTypeEnum.RowWise)
        End Get
        Set(ByVal value As TableAutoFillTypeEnum)
            ViewState("TableAutoFillType") = value
        End Set
    End Property

    Public Property RowCount() As Integer
        Get
            Return GetValue("RowCount", 1)
        End Get
        Set(ByVal value As Integer)
            ViewState("RowCount") = value
        End Set
    End Property

    Public Property ColumnCount() As Integer
        Get
            Return GetValue("ColumnCount", 1)
        End Get
        Set(ByVal value As Integer)
            ViewState("ColumnCount") = value
        End Set
    End Property

    Public Property ColumnsPerRow() As String
        Get
            Return GetValue("ColumnsPerRow", "")
        End Get
        Set(ByVal value As String)
            ViewState("ColumnsPerRow") = value
        End Set
    End Property

    Public Property RowsPerColumn() As String
        Get
            Return GetValue("RowsPerColumn", "")
        End Get
        Set(ByVal value As String)
            ViewState("RowsPerColumn") = value
        End Set
    End Property

    Public Property TableBorder() As Integer
        Get
            Return GetValue("TableBorder", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("TableBorder") = value
        End Set
    End Property

    Public Property TableCellPadding() As Integer
        Get
            Return GetValue("TableCellPadding", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("TableCellPadding") = value
        End Set
    End Property

    Public Property TableCellSpacing() As Integer
        Get
            Return GetValue("TableCellSpacing", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("TableCellSpacing") = value
        End Set
    End Property

    Public Property TableBorderColor() As Color
        Get
            Return GetValue("TableBorderColor", Color.Empty)
        End Get
        Set(ByVal value As Color)
            ViewState("TableBorderColor") = value
        End Set
    End Property

    Public Property TableBorderColorDark() As Color
        Get
            Return GetValue("TableBorderColorDark", Color.Empty)
        End Get
        Set(ByVal value As Color)
            ViewState("TableBorderColorDark") = value
        End Set
    End Property

    Public Property TableBorderColorLight() As Color
        Get
            Return GetValue("TableBorderColorLight", Color.Empty)
        End Get
        Set(ByVal value As Color)
            ViewState("TableBorderColorLight") = value
        End Set
    End Property

    Public Property TableHeight() As String
        Get
            Return GetValue("TableHeight", "")
        End Get
        Set(ByVal value As String)
            ViewState("TableHeight") = value
        End Set
    End Property

    Public Property TableWidth() As String
        Get
            Return GetValue("TableWidth", "")
        End Get
        Set(ByVal value As String)
            ViewState("TableWidth") = value
        End Set
    End Property

    Public Property TableHorizontalAlign() As TableCellHorizontalAlignEnum
        Get
            Return GetValue("TableHorizontalAlign", TableCellHorizontalAlignEnum.Left)
        End Get
        Set(ByVal value As TableCellHorizontalAlignEnum)
            ViewState("TableHorizontalAlign") = value
        End Set
    End Property

    Public Property TableCellCssClass() As String
        Get
            Return GetValue("TableCellCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("TableCellCssClass") = value
        End Set
    End Property

    Public Property TableCellCssClassOverride() As String
        Get
            Return GetValue("TableCellCssClassOverride", "")
        End Get
        Set(ByVal value As String)
            ViewState("TableCellCssClassOverride") = value
        End Set
    End Property

    Public Property TableCellHeight() As String
        Get
            Return GetValue("TableCellHeight", "")
        End Get
        Set(ByVal value As String)
            ViewState("TableCellHeight") = value
        End Set
    End Property

    Public Property TableCellWidth() As String
        Get
            Return GetValue("TableCellWidth", "")
        End Get
        Set(ByVal value As String)
            ViewState("TableCellWidth") = value
        End Set
    End Property

    Public Property TableCellHorizontalAlign() As TableCellHorizontalAlignEnum
        Get
            Return GetValue("TableCellHorizontalAlign", TableCellHorizontalAlignEnum.Left)
        End Get
        Set(ByVal value As TableCellHorizontalAlignEnum)
            ViewState("TableCellHorizontalAlign") = value
        End Set
    End Property

    Public Property TableCellVerticalAlign() As TableCellVerticalAlignEnum
        Get
            Return GetValue("TableCellVerticalAlign", TableCellVerticalAlignEnum.Top)
        End Get
        Set(ByVal value As TableCellVerticalAlignEnum)
            ViewState("TableCellVerticalAlign") = value
        End Set
    End Property

    Public Property HorizontalSeparatorColor() As Color
        Get
            Return GetValue("HorizontalSeparatorColor", Color.Empty)
        End Get
        Set(ByVal value As Color)
            ViewState("HorizontalSeparatorColor") = value
        End Set
    End Property

    Public Property HorizontalSeparatorHeight() As Integer
        Get
            Return GetValue("HorizontalSeparatorHeight", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("HorizontalSeparatorHeight") = value
        End Set
    End Property

    Public Property HorizontalSeparatorSpacing() As Integer
        Get
            Return GetValue("HorizontalSeparatorSpacing", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("HorizontalSeparatorSpacing") = value
        End Set
    End Property

    Public Property VerticalSeparatorColor() As Color
        Get
            Return GetValue("VerticalSeparatorColor", Color.Empty)
        End Get
        Set(ByVal value As Color)
            ViewState("VerticalSeparatorColor") = value
        End Set
    End Property

    Public Property VerticalSeparatorWidth() As Integer
        Get
            Return GetValue("VerticalSeparatorWidth", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("VerticalSeparatorWidth") = value
        End Set
    End Property

    Public Property VerticalSeparatorSpacing() As Integer
        Get
            Return GetValue("VerticalSeparatorSpacing", 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("VerticalSeparatorSpacing") = value
        End Set
    End Property

    Public Property SeparatorSpacingColor() As Color
        Get
            Return GetValue("SeparatorSpacingColor", Color.Empty)
        End Get
        Set(ByVal value As Color)
            ViewState("SeparatorSpacingColor") = value
        End Set
    End Property

    ''' <summary>
    ''' The nodes that the control lays out, less those that CurrentUser may not see.
    ''' </summary>
    Private Function GetItems(ByVal nodes As List(Of SitemapNode)) As List(Of SitemapNode)
        Dim items As New List(Of SitemapNode)
        Dim start As SitemapNode = Nothing
        If StartingNodeID <> "" Then
            start = nodes.Find(Function(n) n.ID = StartingNodeID)
        ElseIf StartingNodeUrl <> "" Then
            start = nodes.Find(Function(n) String.Equals(n.Url, StartingNodeUrl, StringComparison.OrdinalIgnoreCase))
        Else
            items = nodes.FindAll(Function(n) n.Depth = StartingDepth)
        End If
        If start IsNot Nothing Then items.AddRange(start.Children)
        Return items.FindAll(AddressOf IsShown)
    End Function

    ''' <summary>
    ''' A node restricted to other users hides itself and its whole subtree.
    ''' </summary>
    Private Function IsShown(ByVal node As SitemapNode) As Boolean
        While node IsNot Nothing
            If Not node.IsAllowed(CurrentUser) Then Return False
            node = node.Parent
        End While
        Return True
    End Function

    ''' <summary>
    ''' The grid of cells, each holding the items it shows, by TableFormat and the fill settings.
    ''' </summary>
    Private Function LayOut(ByVal items As List(Of SitemapNode)) As List(Of SitemapNode)(,)
        Dim grid As List(Of SitemapNode)(,)
        Dim taken As Integer = 0
        If TableFormat = TableFormatEnum.FixedRows_FixedColumns Then
            grid = NewGrid(RowCount, ColumnCount)
            Dim counts() As Integer = Spread(items.Count, RowCount * ColumnCount)
            For cell As Integer = 0 To counts.Length - 1
                Dim target As List(Of SitemapNode)
                If TableAutoFillType = TableAutoFillTypeEnum.RowWise Then
                    target = grid(cell \ ColumnCount, cell Mod ColumnCount)
                Else
                    target = grid(cell Mod RowCount, cell \ RowCount)
                End If
                target.AddRange(items.GetRange(taken, counts(cell)))
                taken += counts(cell)
            Next
            Return grid
        End If
        ' Variable formats: each row (or column) holds its count of items, one a cell.
        Dim byRow As Boolean = TableFormat = TableFormatEnum.FixedRows_VariableColumns
        Dim lines As Integer = If(byRow, RowCount, ColumnCount)
        Dim perLine() As Integer
        If TableFillType = TableFillTypeEnum.ManualFill Then
            perLine = ParseCounts(If(byRow, ColumnsPerRow, RowsPerColumn), lines)
        Else
            perLine = Spread(items.Count, lines)
        End If
        Dim width As Integer = Math.Max(1, perLine.Max())
        grid = If(byRow, NewGrid(lines, width), NewGrid(width, lines))
        For line As Integer = 0 To lines - 1
            For place As Integer = 0 To perLine(line) - 1
                If taken = items.Count Then Exit For
                If byRow Then grid(line, place).Add(items(taken)) Else grid(place, line).Add(items(taken))
                taken += 1
            Next
        Next
        Return grid
    End Function

    Private Shared Function NewGrid(ByVal rows As Integer, ByVal columns As Integer) As List(Of SitemapNode)(,)
        Dim grid(rows - 1, columns - 1) As List(Of SitemapNode)
        For row As Integer = 0 To rows - 1
            For column As Integer = 0 To columns - 1
                grid(row, column) = New List(Of SitemapNode)
            Next
        Next
        Return grid
    End Function

    ''' <summary>
    ''' Spreads count items over parts as evenly as possible, earlier parts taking the extra.
    ''' </summary>
    Private Shared Function Spread(ByVal count As Integer, ByVal parts As Integer) As Integer()
        Dim result(parts - 1) As Integer
        For part As Integer = 0 To parts - 1
            result(part) = count \ parts + If(part < count Mod parts, 1, 0)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The first parts numbers of a comma list such as "1,3"; missing ones are 0.
    ''' </summary>
    Private Shared Function ParseCounts(ByVal list As String, ByVal parts As Integer) As Integer()
        Dim result(parts - 1) As Integer
        Dim values() As String = list.Split(","c)
        For part As Integer = 0 To Math.Min(parts, values.Length) - 1
            Integer.TryParse(values(part).Trim(), result(part))
        Next
        Return result
    End Function

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        If Not TreeDisabled Then
            Page.ClientScript.RegisterClientScriptBlock(GetType(UltimateSitemap), "usToggle", ToggleScript, True)
        End If
    End Sub

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim grid As List(Of SitemapNode)(,) = LayOut(GetItems(LoadNodes()))
        Dim rows As Integer = grid.GetLength(0)
        Dim columns As Integer = grid.GetLength(1)
        Dim html As New StringBuilder
        html.AppendFormat("<table id=""{0}"" border=""{1}"" cellpadding=""{2}"" cellspacing=""{3}""", ClientID, TableBorder, TableCellPadding, TableCellSpacing)
        html.Append(ColorAttribute("bordercolor", TableBorderColor) & ColorAttribute("bordercolordark", TableBorderColorDark) & ColorAttribute("bordercolorlight", TableBorderColorLight))
        html.Append(TextAttribute("height", TableHeight) & TextAttribute("width", TableWidth) & TextAttribute("align", TableHorizontalAlign.ToString().ToLower()) & ">")
        ' A separator column holds its spacing cells, when set, on both sides.
        Dim separatorCells As Integer = If(VerticalSeparatorWidth > 0, If(VerticalSeparatorSpacing > 0, 3, 1), 0)
        Dim span As Integer = columns + (columns - 1) * separatorCells
        Dim cellClass As String = If(TableCellCssClassOverride <> "", TableCellCssClassOverride, TableCellCssClass)
        Dim cellAttributes As String = TextAttribute("height", TableCellHeight) & TextAttribute("width", TableCellWidth) & _
            TextAttribute("align", TableCellHorizontalAlign.ToString().ToLower()) & TextAttribute("valign", TableCellVerticalAlign.ToString().ToLower())
        For row As Integer = 0 To rows - 1
            If row > 0 AndAlso HorizontalSeparatorHeight > 0 Then
                Dim spacing As String = SeparatorRow(span, HorizontalSeparatorSpacing, SeparatorSpacingColor)
                html.Append(spacing & SeparatorRow(span, HorizontalSeparatorHeight, HorizontalSeparatorColor) & spacing)
            End If
            html.Append("<tr>")
            For column As Integer = 0 To columns - 1
                If column > 0 AndAlso VerticalSeparatorWidth > 0 Then
                    Dim spacing As String = SeparatorCell(VerticalSeparatorSpacing, SeparatorSpacingColor)
                    html.Append(spacing & SeparatorCell(VerticalSeparatorWidth, VerticalSeparatorColor) & spacing)
                End If
                Dim items As New StringBuilder
                For Each item As SitemapNode In grid(row, column)
                    RenderNode(items, item, 0, "", False)
                Next
                html.Append(Element("td", cellClass, cellAttributes, items.ToString()))
            Next
            html.Append("</tr>")
        Next
        writer.Write(html.Append("</table>").ToString())
    End Sub

    Private Shared Function ColorAttribute(ByVal name As String, ByVal value As Color) As String
        If value.IsEmpty Then Return ""
        Return TextAttribute(name, ColorTranslator.ToHtml(value))
    End Function

    Private Shared Function SeparatorRow(ByVal span As Integer, ByVal height As Integer, ByVal color As Color) As String
        If height <= 0 Then Return ""
        Return "<tr><td colspan=""" & span & """ height=""" & height & """" & ColorAttribute("bgcolor", color) & "></td></tr>"
    End Function

    Private Shared Function SeparatorCell(ByVal width As Integer, ByVal color As Color) As String
        If width <= 0 Then Return ""
        Return "<td width=""" & width & """" & ColorAttribute("bgcolor", color) & "></td>"
    End Function

    ''' <summary>
    ''' Draws node and its shown descendants. indent holds the line images of its ancestors;
    ''' hasLaterSibling tells whether a sibling follows it (items have none).
    ''' </summary>
    Private Sub RenderNode(ByVal html As StringBuilder, ByVal node As SitemapNode, ByVal depth As Integer, ByVal indent As String, ByVal hasLaterSibling As Boolean)
        Dim children As New List(Of SitemapNode)
        If ChildLevelsDisplayed < 0 OrElse depth < ChildLevelsDisplayed Then children = node.Children.FindAll(Function(n) n.IsAllowed(CurrentUser))
        Dim hasChildren As Boolean = children.Count > 0
        Dim cssClass As String = If(depth = 0, ParentNodeCssClass, If(hasChildren, ChildNodeCssClass, LeafNodeCssClass))
        Dim withLines As Boolean = Not TreeDisabled AndAlso TreeJunctionDisplay = TreeJunctionDisplayEnum.ShowPlusMinusWithLines
        Dim expanded As Boolean = TreeDisabled OrElse TreeExpandAll
        _blocks += 1
        Dim block As String = ClientID & "_" & _blocks
        Dim images As String = ""
        If Not TreeDisabled Then
            Dim folder As String = JunctionFolder()
            If TreeJunctionDisplay <> TreeJunctionDisplayEnum.ShowNoImages Then
                If hasChildren Then
                    images = ToggleImage(block, folder & "plus.gif", folder & "minus.gif", expanded)
                ElseIf withLines Then
                    images = Image(folder & If(hasLaterSibling, "join.gif", "joinbottom.gif"))
                Else
                    images = Image(folder & "blank.gif")
                End If
            End If
            Dim folders As Boolean = TreeFolderDisplay = TreeFolderDisplayEnum.ShowFolderOnly OrElse TreeFolderDisplay = TreeFolderDisplayEnum.ShowFolderAndLeaf
            Dim leaves As Boolean = TreeFolderDisplay = TreeFolderDisplayEnum.ShowLeafOnly OrElse TreeFolderDisplay = TreeFolderDisplayEnum.ShowFolderAndLeaf
            If hasChildren AndAlso folders Then
                images &= ToggleImage(block, TreeFolderClosedImage, TreeFolderOpenImage, expanded)
            ElseIf Not hasChildren AndAlso leaves Then
                images &= Image(TreeFolderLeafImage)
            End If
        End If
        html.Append("<div>" & indent & images & NodeHtml(node, cssClass, True) & "</div>")
        If Not hasChildren Then Return
        Dim style As String = If(withLines, "", "margin-left:16px;") & If(expanded, "", "display:none")
        html.Append("<div id=""" & block & """" & TextAttribute("style", style) & ">")
        ' Below this node, its column shows a line while a later sibling of it is still to come.
        Dim childIndent As String = If(withLines, indent & Image(JunctionFolder() & If(hasLaterSibling, "line.gif", "blank.gif")), "")
        For index As Integer = 0 To children.Count - 1
            RenderNode(html, children(index), depth + 1, childIndent, index < children.Count - 1)
        Next
        html.Append("</div>")
    End Sub

    Private Function JunctionFolder() As String
        If TreeJunctionImagePath = "" OrElse TreeJunctionImagePath.EndsWith("/") Then Return TreeJunctionImagePath
        Return TreeJunctionImagePath & "/"
    End Function

    Private Function Image(ByVal src As String) As String
        Return "<img" & TextAttribute("class", TreeImageCssClass) & " src=""" & HttpUtility.HtmlAttributeEncode(src) & """ alt="""">"
    End Function

    ''' <summary>
    ''' An image that shows or hides the children block when clicked, swapping closed and open.
    ''' </summary>
    Private Function ToggleImage(ByVal block As String, ByVal closed As String, ByVal open As String, ByVal expanded As Boolean) As String
        Return "<img" & TextAttribute("class", TreeImageCssClass) & TextAttribute("src", If(expanded, open, closed)) & " alt=""""" & _
            TextAttribute("data-toggle", block) & TextAttribute("data-closed", closed) & TextAttribute("data-open", open) & _
            " onclick=""usToggle('" & block & "')"">"
    End Function

End Class
