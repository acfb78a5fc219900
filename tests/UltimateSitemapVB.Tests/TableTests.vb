''' <summary>
''' Tests the sitemap control's table layout through Grid, which flattens each row into its cells'
''' item texts, joined by " | " between cells and "," within a cell. The first groups cover table
''' format, row and column counts, fill order and manual splits of the four items; the others check
''' that the cell, separator and table attributes picked in the lists appear in the drawn HTML. Each
''' test starts from a fresh page and chains postbacks, so later checks see every earlier choice.
''' </summary>
Public Class DisplayTableTests
    <Fact>
    Public Sub FormatCountAndFillTypeChangeTheGrid()
        Dim page As SitePage = SitePage.Open("Default.aspx")
        Assert.Equal({"Table layout | Tree display", "Path display | Company sitemaps"}, page.Grid("us"))
        ' Picking a fixed-rows format after ColumnWise sets the fill type back to RowWise and
        ' disables that list, so Change leaves it out of later posts.
        page = page.Change("ddlTableAutoFillType", "ColumnWise").Change("ddlTableFormat", "FixedRows_VariableColumns")
        Assert.Equal("RowWise", page.Selected("ddlTableAutoFillType"))
        Assert.Matches("<select name=""ddlTableAutoFillType""[^>]*disabled=""disabled""", page.Html)
        Assert.Equal({"Table layout | Tree display", "Path display | Company sitemaps"}, page.Grid("us"))
        page = page.Change("ddlRowCount", "3")
        ' The options are each split of the four items over three rows with at least one per row:
        ' 1+1+2, 1+2+1 and 2+1+1.
        Assert.Equal({"1,1,2", "1,2,1", "2,1,1"}, page.Options("ddlColumnsPerRow"))
        ' Three rows of two cells give six cells for four items, filled across each row, so the
        ' last two rows each end in an empty cell.
        Assert.Equal({"Table layout | Tree display", "Path display | ", "Company sitemaps | "}, page.Grid("us"))
        ' ManualFill resets the counts to 2 and 2 and the splits to 2,2; the row splits of four
        ' then become 1,3, 2,2 and 3,1.
        page = page.Change("ddlTableFillType", "ManualFill")
        Assert.Equal("2", page.Selected("ddlRowCount"))
        Assert.Equal("2", page.Selected("ddlColumnCount"))
        Assert.Equal({"1,3", "2,2", "3,1"}, page.Options("ddlColumnsPerRow"))
        Assert.Equal("2,2", page.Selected("ddlColumnsPerRow"))
        Assert.Equal("2,2", page.Selected("ddlRowsPerColumn"))
        Assert.Equal({"Table layout | Tree display", "Path display | Company sitemaps"}, page.Grid("us"))
    End Sub
End Class

Public Class LayoutRulesTests
    <Fact>
    Public Sub FillOrderIsAcrossEachRowOrDownEachColumn()
        Dim page As SitePage = SitePage.Open("Default.aspx").Change("ddlTableAutoFillType", "ColumnWise")
        ' Column-wise order puts items 1 and 2 down the first column and items 3 and 4 down the
        ' second.
        Assert.Equal({"Table layout | Path display", "Tree display | Company sitemaps"}, page.Grid("us"))
    End Sub

    <Fact>
    Public Sub ItemsSpreadEvenlyWithEarlierCellsTakingTheExtra()
        Dim page As SitePage = SitePage.Open("Default.aspx").Change("ddlRowCount", "1").Change("ddlColumnCount", "3")
        ' Four items in three cells give one each with one left over, and the first cell takes the
        ' extra item.
        Assert.Equal({"Table layout,Tree display | Path display | Company sitemaps"}, page.Grid("us"))
        page = page.Change("ddlRowCount", "3")
        ' Nine cells for four items hold one item each in row order, leaving the other five cells
        ' empty.
        Assert.Equal({"Table layout | Tree display | Path display", "Company sitemaps |  | ", " |  | "}, page.Grid("us"))
    End Sub

    <Fact>
    Public Sub ManualSplitsPadShortRowsAndColumns()
        Dim page As SitePage = SitePage.Open("Default.aspx").Change("ddlTableFormat", "FixedRows_VariableColumns").Change("ddlTableFillType", "ManualFill")
        page = page.Change("ddlColumnsPerRow", "1,3")
        ' A 1,3 split pads the one-item first row with two empty cells to match the three-item
        ' second row.
        Assert.Equal({"Table layout |  | ", "Tree display | Path display | Company sitemaps"}, page.Grid("us"))
        page = page.Change("ddlTableFormat", "FixedColumns_VariableRows").Change("ddlRowsPerColumn", "3,1")
        ' A 3,1 column split pads the second column with empty cells below Company sitemaps.
        Assert.Equal({"Table layout | Company sitemaps", "Tree display | ", "Path display | "}, page.Grid("us"))
    End Sub
End Class

Public Class TableCellStyleTests
    <Fact>
    Public Sub ClassOverrideSizeAndAlignmentReachTheCells()
        Dim page As SitePage = SitePage.Open("TableCellStyle.aspx").Change("ddlTableCellCssClass", "cellblue")
        Assert.Contains("<td class=""cellblue"" align=""left"" valign=""top"">", page.Control("us"))
        page = page.Change("ddlTableCellCssClassOverride", "cellframe").Change("ddlTableCellHeight", "50px").Change("ddlTableCellWidth", "50%")
        page = page.Change("ddlTableCellHorizontalAlign", "Right").Change("ddlTableCellVerticalAlign", "Bottom")
        ' The drop-down values Right and Bottom appear lower-cased, and four cells must carry the
        ' override class with this exact size and alignment.
        Assert.Equal(4, SitePage.Matches(page.Control("us"), "(<td class=""cellframe"" height=""50px"" width=""50%"" align=""right"" valign=""bottom"">)").Count)
    End Sub
End Class

Public Class TableSeparatorTests
    <Fact>
    Public Sub HeightAndSpacingAddSeparatorRowsInTheirColours()
        Dim page As SitePage = SitePage.Open("TableSeparator.aspx").Change("ddlHorizontalSeparatorHeight", "0").Change("ddlVerticalSeparatorWidth", "0")
        ' With a separator height and width of 0, no coloured separator cells are drawn.
        Assert.DoesNotContain("bgcolor", page.Control("us"))
        page = page.Change("ddlHorizontalSeparatorHeight", "4").Change("ddlHorizontalSeparatorColor", "Red").Change("ddlSeparatorSpacingColor", "Yellow")
        ' A height of 4 draws a Red row between two Yellow spacing rows of height 2, each spanning
        ' both columns.
        Assert.Contains("</tr><tr><td colspan=""2"" height=""2"" bgcolor=""Yellow""></td></tr><tr><td colspan=""2"" height=""4"" bgcolor=""Red""></td></tr>" &
                        "<tr><td colspan=""2"" height=""2"" bgcolor=""Yellow""></td></tr><tr><td", page.Control("us"))
        page = page.Change("ddlVerticalSeparatorWidth", "1").Change("ddlVerticalSeparatorColor", "Blue").Change("ddlVerticalSeparatorSpacing", "0")
        ' With a width of 1 and a spacing of 0, one Blue cell sits between the two columns.
        Assert.Contains("</td><td width=""1"" bgcolor=""Blue""></td><td align", page.Control("us"))
        ' The extra column widens the horizontal separator's span from 2 to 3.
        Assert.Contains("<td colspan=""3"" height=""4"" bgcolor=""Red"">", page.Control("us"))
    End Sub
End Class

Public Class TableStyleTests
    <Fact>
    Public Sub BorderColoursPaddingSizeAndAlignmentReachTheTable()
        Dim page As SitePage = SitePage.Open("table_style.aspx").Change("ddlTableBorder", "4").Change("ddlTableBorderColor", "Red")
        page = page.Change("ddlTableBorderColorDark", "Navy").Change("ddlTableBorderColorLight", "Yellow").Change("ddlTableCellPadding", "8")
        page = page.Change("ddlTableCellSpacing", "0").Change("ddlTableHeight", "300px").Change("ddlTableWidth", "50%").Change("ddlTableHorizontalAlign", "Center")
        ' The attributes must appear in this exact order, with Center lower-cased.
        Assert.StartsWith("<table id=""us"" border=""4"" cellpadding=""8"" cellspacing=""0"" bordercolor=""Red"" bordercolordark=""Navy"" bordercolorlight=""Yellow"" " &
                          "height=""300px"" width=""50%"" align=""center"">", page.Control("us"))
    End Sub
End Class
